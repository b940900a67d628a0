Imports System.Web.Configuration.WebConfigurationManager
Imports System.Web.Configuration
Imports System.Data.SqlClient

Partial Class setup_default
    Inherits System.Web.UI.Page

End Class
