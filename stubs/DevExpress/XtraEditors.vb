' Stand-in for DevExpress's editors (DevExpress.XtraEditors GroupControl, ColorEdit, FontEdit,
' ZoomTrackBarControl; .Controls EditorButton; .Repository settings): thin Windows Forms controls
' with only the members the program uses. ColorEdit picks a colour with a ColorDialog, FontEdit
' lists the installed fonts, ZoomTrackBarControl is a track bar; each raises the program's events.
Imports System.ComponentModel
Imports System.Drawing.Text
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Combo
    End Enum

    ''' <summary>A button drawn at the right of an editor.</summary>
    Public Class EditorButton
        Public ReadOnly Property Kind As ButtonPredefines
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Enum ScrollThumbStyle
        Bar
        ArrowDownRight
    End Enum

    ''' <summary>An editor's settings (its Properties).</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The zoom bar's settings: its range goes to the bar itself.</summary>
    Public Class RepositoryItemZoomTrackBar
        Inherits RepositoryItem

        Private ReadOnly mBarra As TrackBar

        Friend Sub New(barra As TrackBar)
            mBarra = barra
        End Sub

        Public Property Minimum As Integer
            Get
                Return mBarra.Minimum
            End Get
            Set(value As Integer)
                mBarra.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return mBarra.Maximum
            End Get
            Set(value As Integer)
                mBarra.Maximum = value
            End Set
        End Property

        ''' <summary>
        ''' Stored only: the thumb is always the track bar's own, where DevExpress draws a bar or an
        ''' arrow thumb by this setting.
        ''' </summary>
        Public Property ScrollThumbStyle As ScrollThumbStyle = ScrollThumbStyle.Bar

        ''' <summary>Shows the value in a tip while the user moves the bar.</summary>
        Public Property ShowValueToolTip As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A panel with a caption bar (image and text) at its top.</summary>
    Public Class GroupControl
        Inherits Panel
        Implements ISupportInitialize

        Private mImagem As Image

        ''' <summary>
        ''' The caption band is only painted and the panel's client area still starts at the top, so
        ''' a docked child covers the caption, whereas DevExpress's GroupControl lays its children
        ''' out below it.
        ''' </summary>
        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Property CaptionImage As Image
            Get
                Return mImagem
            End Get
            Set(value As Image)
                mImagem = value
                Invalidate()
            End Set
        End Property

        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim fonte As Font = If(AppearanceCaption.Options.UseFont AndAlso AppearanceCaption.Font IsNot Nothing, AppearanceCaption.Font, Font)
            Dim altura As Integer = Math.Max(fonte.Height + 6, If(mImagem Is Nothing, 0, mImagem.Height + 4))
            Dim faixa As New Rectangle(0, 0, Width - 1, altura)
            e.Graphics.FillRectangle(SystemBrushes.ControlLight, faixa)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, faixa)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            Dim x As Integer = 4
            If mImagem IsNot Nothing Then
                e.Graphics.DrawImage(mImagem, x, (altura - mImagem.Height) \ 2, mImagem.Width, mImagem.Height)
                x += mImagem.Width + 4
            End If
            TextRenderer.DrawText(e.Graphics, Text, fonte, New Rectangle(x, 0, Width - x, altura),
                                  If(Enabled, SystemColors.ControlText, SystemColors.GrayText),
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Shows a colour (swatch and name); a click opens a ColorDialog to pick another.</summary>
    Public Class ColorEdit
        Inherits Control

        Private mValor As Object = Color.Empty

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public ReadOnly Property Properties As New RepositoryItem

        ''' <summary>The colour (a Color); a change raises EditValueChanged.</summary>
        Public Property EditValue As Object
            Get
                Return mValor
            End Get
            Set(value As Object)
                If Object.Equals(value, mValor) Then Return
                mValor = value
                Invalidate()
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Color As Color
            Get
                If TypeOf mValor Is Color Then Return CType(mValor, Color)
                Return Color.Empty
            End Get
            Set(value As Color)
                EditValue = value
            End Set
        End Property

        ''' <summary>
        ''' Any click on the control opens a ColorDialog, its combo buttons included, while
        ''' DevExpress's ColorEdit opens its own drop-down palette from the button.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Using dlg As New ColorDialog
                dlg.Color = Color
                dlg.FullOpen = True
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then Color = dlg.Color
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim botoes As Integer = Properties.Buttons.Count * 17
            g.FillRectangle(If(Enabled, SystemBrushes.Window, SystemBrushes.Control), ClientRectangle)
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            Dim c As Color = Color
            Dim amostra As New Rectangle(3, 3, 20, Height - 7)
            If Not c.IsEmpty Then
                Using pincel As New SolidBrush(c)
                    g.FillRectangle(pincel, amostra)
                End Using
            End If
            g.DrawRectangle(SystemPens.ControlText, amostra)
            Dim nome As String = ""
            If c.IsNamedColor Then
                nome = c.Name
            ElseIf Not c.IsEmpty Then
                nome = c.R & ", " & c.G & ", " & c.B
            End If
            Dim fonte As Font = If(Properties.Appearance.Options.UseFont AndAlso Properties.Appearance.Font IsNot Nothing, Properties.Appearance.Font, Font)
            TextRenderer.DrawText(g, nome, fonte, New Rectangle(26, 0, Width - 26 - botoes, Height),
                                  If(Enabled, SystemColors.WindowText, SystemColors.GrayText),
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            For i As Integer = 1 To Properties.Buttons.Count
                ControlPaint.DrawComboButton(g, New Rectangle(Width - 1 - 17 * i, 1, 17, Height - 2),
                                             If(Enabled, ButtonState.Normal, ButtonState.Inactive))
            Next
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Invalidate()
        End Sub
    End Class

    ''' <summary>A combo box of the installed font families; Text is the chosen family.</summary>
    Public Class FontEdit
        Inherits ComboBox

        Public Sub New()
            Using fontes As New InstalledFontCollection
                For Each nome As String In fontes.Families.Select(Function(familia) familia.Name).Distinct().OrderBy(Function(n) n)
                    Items.Add(nome)
                Next
            End Using
        End Sub

        Public ReadOnly Property Properties As New RepositoryItem
    End Class

    ''' <summary>A track bar whose value changes raise EditValueChanged.</summary>
    Public Class ZoomTrackBarControl
        Inherits TrackBar

        Private ReadOnly mDica As New ToolTip
        Private ReadOnly mPropriedades As RepositoryItemZoomTrackBar

        Public Event EditValueChanged As EventHandler

        ''' <summary>
        ''' A plain track bar with no ticks, without the zoom-in and zoom-out buttons that
        ''' DevExpress's zoom bar puts at its ends.
        ''' </summary>
        Public Sub New()
            mPropriedades = New RepositoryItemZoomTrackBar(Me)
            AutoSize = False
            TickStyle = TickStyle.None
        End Sub

        Public ReadOnly Property Properties As RepositoryItemZoomTrackBar
            Get
                Return mPropriedades
            End Get
        End Property

        ''' <summary>The value; Nothing stands for the minimum.</summary>
        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                Me.Value = If(value Is Nothing, Minimum, CInt(value))
            End Set
        End Property

        ' Handlers rather than overrides: Mono's TrackBar raises these events without calling OnValueChanged/OnScroll.
        Private Sub Mudou(sender As Object, e As EventArgs) Handles Me.ValueChanged
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub Rolou(sender As Object, e As EventArgs) Handles Me.Scroll
            If mPropriedades.ShowValueToolTip Then mDica.Show(CStr(Value), Me, Width \ 2, -22, 800)
        End Sub
    End Class

End Namespace
