' Stand-in for Telerik UI for ASP.NET AJAX, which no registry serves: just the four controls that
' the page declares, each the plain ASP.NET control that it builds on, with no member of its own.

Public Class RadCodeBlock
    Inherits System.Web.UI.Control
End Class

Public Class RadScriptManager
    Inherits System.Web.UI.ScriptManager
End Class

Public Class RadAjaxManager
    Inherits System.Web.UI.Control
End Class

Public Class RadAjaxPanel
    Inherits System.Web.UI.WebControls.Panel
End Class
