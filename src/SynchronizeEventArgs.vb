''' <summary>
''' Raised by Synchronize with SyncCompleted: how the sync ended and a message for the user.
''' </summary>
Public Class SynchronizeEventArgs
    Inherits EventArgs

    Enum syncStati
        completed
        successful
    End Enum

    Public syncStatus As syncStati
    Public Message As String
End Class
