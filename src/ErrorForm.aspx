<%@ Page Language="VB" %>

<!DOCTYPE html>
<html>
<head>
    <title>Error</title>
</head>
<body>
    <div id="divErrorMessage"><%= HttpUtility.HtmlEncode(Request("Message")) %></div>
</body>
</html>
