' Placeholders until the real stand-ins land; delete this file then.
Namespace DevExpress.XtraEditors
Public Class GroupControl : Inherits Panel : End Class
Public Class ColorEdit : Inherits Control
Public Event EditValueChanged As EventHandler
End Class
Public Class FontEdit : Inherits ComboBox : End Class
Public Class ZoomTrackBarControl : Inherits Control
Public Event EditValueChanged As EventHandler
End Class
End Namespace
Namespace DevExpress.XtraTab
Public Class XtraTabPage : Inherits Panel : End Class
Public Class XtraTabControl : Inherits Control : End Class
End Namespace
Namespace C1.Win.C1FlexGrid
Public Class C1FlexGrid : Inherits Control : End Class
End Namespace
