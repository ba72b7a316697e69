' Placeholders until the real stand-ins land; delete this file then.
Namespace Atalasoft.Imaging.WinControls
Public Class WorkspaceViewer : Inherits Control : End Class
End Namespace
