' Stand-in for Telerik's RadAjaxManager: takes the markup's attributes and renders nothing.
Public Class RadAjaxManager
    Inherits WebControl

    Protected Overrides Sub Render(writer As HtmlTextWriter)
    End Sub
End Class
