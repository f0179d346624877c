<%@ Application Language="VB" %>
<%-- Stands in for the larger program's sign-in, which put the user's hospital into Session("HoCode"): every session gets the configured one. --%>
<script runat="server">
    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        Session("HoCode") = System.Configuration.ConfigurationManager.AppSettings("HoCode")
    End Sub
</script>
