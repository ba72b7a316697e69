' Stand-in for DevExpress's tab control (DevExpress.XtraTab.XtraTabControl, XtraTabPage): a Windows
' Forms TabControl with the members the program's designer and code use.
Imports System.ComponentModel
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraTab

    Public Class XtraTabPage
        Inherits TabPage
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private mPendente As XtraTabPage

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        ''' <summary>The page shown. The designer may name it before adding the pages: it is selected once added.</summary>
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If TabPages.Contains(value) Then
                    SelectedTab = value
                    mPendente = Nothing
                Else
                    mPendente = value
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mPendente IsNot Nothing Then SelectedTabPage = mPendente
        End Sub
    End Class

End Namespace
