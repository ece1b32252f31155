Partial Public Class DSMAC
End Class
