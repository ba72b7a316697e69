''' <summary>
''' Declared only: Variaveis holds g_frmMultiLinhas, and nothing opens this form.
''' </summary>
Public Class frmMultilinhas
    Inherits System.Windows.Forms.Form
End Class
