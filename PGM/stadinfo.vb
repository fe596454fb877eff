Partial Public Class Form2
    Partial Public Class stadinfo
    End Class
End Class
