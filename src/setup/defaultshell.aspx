<%@ Page Language="VB" %>
<!DOCTYPE html>
<html>
<head><title>Setup</title></head>
<body>Stand-in for the setup navigation shell, which is not part of this code.</body>
</html>
