' Placeholders until the real forms land; delete this file then.
Public Class frmSeqEan : Inherits Form : End Class
Public Class frmSeqEan128 : Inherits Form : End Class
Public Class frmListagem : Inherits Form : End Class
