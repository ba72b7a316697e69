' Stand-in for DevExpress's appearance and look-and-feel settings (DevExpress.Utils.AppearanceObject,
' DevExpress.LookAndFeel.UserLookAndFeel): only the members the program's designers set.
Namespace DevExpress.Utils

    ''' <summary>A font that the owning control draws with when Options.UseFont is set.</summary>
    Public Class AppearanceObject
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    ''' <summary>The skin a control asks for. Skins are not drawn here: the controls keep the system look.</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = "DevExpress Style"
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

End Namespace
