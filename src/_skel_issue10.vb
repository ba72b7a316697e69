' Placeholders until the real forms land; delete this file then.
Public Class frmImpQuant : Inherits Form : End Class
Public Class frmImpSeqEanNovo : Inherits Form : End Class
Public Class frmImpArquivoNovo : Inherits Form : End Class
Public Class frmImpSeqOutrosNovo : Inherits Form : End Class
Public Class frmImpSeqAnatelNovo : Inherits Form : End Class
Public Class frmImpSeqEan128 : Inherits Form : End Class
Public Class frmImprimir : Inherits Form : End Class
Public Class frmMultilinhas : Inherits Form : End Class
