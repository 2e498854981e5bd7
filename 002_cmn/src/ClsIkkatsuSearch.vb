' The bulk-search command holder of the name-merge screens (they create it and call nothing on it yet).
Public Class ClsIkkatsuSearch
End Class
