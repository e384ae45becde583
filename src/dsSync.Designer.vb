Option Strict Off
Option Explicit On

Partial Public Class dsSync
    Inherits Global.System.Data.DataSet
    
End Class
