' Shows a one-time alert taken from session on first load, with shared CSS written into the page
' head.
Partial Public Class help_alert
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then

            litHead.Text = System.Environment.NewLine + Passwordstate.Common.ReturnCSSStyling()

            AlertLabel.Text = Session("AlertText")
            ' Cleared once read, so reloading the page shows no repeated alert.
            Session("AlertText") = Nothing

        End If

    End Sub

End Class
