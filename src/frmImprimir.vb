''' <summary>
''' Declared only: Variaveis holds g_frmImprimir, and nothing opens this form.
''' </summary>
Public Class frmImprimir
    Inherits System.Windows.Forms.Form
End Class
