' Placeholders until the real forms land; delete this file then.
Public Class frmAbertura : Inherits Form : End Class
Public Class frmAvisoDemonstracao : Inherits Form : End Class
Public Class frmSelecao : Inherits Form : End Class
Public Class frmComprar : Inherits Form : End Class
Public Class frmSobre : Inherits Form : End Class
Public Class frmPropriedades : Inherits Form : End Class
Public Class frmAvisoImpressao : Inherits Form : End Class
