' Placeholders until the real stand-ins land; delete this file then.
Namespace AbcnetLib
Public Class Abcnet : Inherits Control : End Class
End Namespace
Namespace Abcnet2dLib
Public Class Abcnet2d : Inherits Control : End Class
End Namespace
