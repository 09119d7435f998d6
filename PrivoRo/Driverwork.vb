Partial Class Driverwork
    Partial Public Class DriverworkTableDataTable


    End Class
End Class
