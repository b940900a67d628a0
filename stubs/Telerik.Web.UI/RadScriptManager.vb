' Stand-in for Telerik's RadScriptManager: the ASP.NET AJAX ScriptManager does the work.
Public Class RadScriptManager
    Inherits ScriptManager
End Class
