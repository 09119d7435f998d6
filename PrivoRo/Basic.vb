Partial Class Basic

    Partial Public Class BasicTableDataTable

    End Class

End Class
