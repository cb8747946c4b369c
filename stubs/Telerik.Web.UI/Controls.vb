' Stand-in for Telerik's Telerik.Web.UI controls: only the three that alert.aspx uses, on the Web Forms controls they extend.

' Renders what it holds.
Public Class RadCodeBlock
    Inherits System.Web.UI.Control
End Class

Public Class RadScriptManager
    Inherits System.Web.UI.ScriptManager
End Class

' Renders its content in a div, without the AJAX part.
Public Class RadAjaxPanel
    Inherits System.Web.UI.WebControls.Panel
End Class
