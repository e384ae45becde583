''' <summary>
''' Shows the full text of a grid cell; Main fills txtDetails before ShowDialog.
''' </summary>
Public Class Details
End Class
