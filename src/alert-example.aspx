<%@ Page Language="vb" %>
<%-- Plays the page that opens alert.aspx: it leaves the text in the session, and the iframe stands for its RadWindow. --%>
<script runat="server">
    Protected Sub ShowAlert(sender As Object, e As EventArgs)
        Session("AlertText") = AlertText.Text
        Popup.Visible = True
    End Sub
</script>
<!DOCTYPE html>
<html>
<head><title>alert.aspx example</title></head>
<body>
    <form runat="server">
        <asp:TextBox ID="AlertText" runat="server" />
        <asp:Button ID="ShowButton" runat="server" Text="Show alert" OnClick="ShowAlert" />
    </form>
    <asp:PlaceHolder ID="Popup" runat="server" Visible="false">
        <iframe id="popup" src="alert.aspx" width="500" height="250"></iframe>
        <script type="text/javascript">
            var popup = document.getElementById("popup");
            popup.radWindow = { close: function () { popup.style.display = "none"; } };
        </script>
    </asp:PlaceHolder>
</body>
</html>
