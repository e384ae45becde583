Imports System.Data.SqlClient
Imports WindowsApplication1.dsALL

Partial Class dsALL

    Partial Class AdjustDocDataTable
    End Class
End Class
