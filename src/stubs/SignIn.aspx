<%-- Stand-in for the product's sign-in, which is not part of this project: it keeps the typed user and
     hospital codes in the session and opens the MRD home page. No password, no user list. --%>
<%@ Page Language="VB" %>

<script runat="server">
    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Request.HttpMethod = "POST" Then
            Session("UserCode") = Request.Form("UserCode")
            Session("HoCode") = Request.Form("HoCode")
            Response.Redirect("~/MRD/MRDHome.aspx")
        End If
    End Sub
</script>

<!DOCTYPE html>
<html>
<head>
    <title>Sign in (stand-in)</title>
</head>
<body>
    <form method="post">
        User code <input name="UserCode" />
        Hospital code <input name="HoCode" />
        <input type="submit" value="Sign in" />
    </form>
</body>
</html>
