' Stand-in for Telerik's RadCodeBlock: renders what it holds.
Public Class RadCodeBlock
    Inherits PlaceHolder
End Class
