' Stand-in for the commercial control suite's script manager: the framework's ScriptManager, nothing added.
Namespace Telerik.Web.UI
    Public Class RadScriptManager
        Inherits System.Web.UI.ScriptManager
    End Class
End Namespace
