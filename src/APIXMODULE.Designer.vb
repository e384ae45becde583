Imports System.ServiceProcess
Imports System.Security
Imports WindowsApplication1.dsSyncTableAdapters
Imports WindowsApplication1.dsOptionsTableAdapters
Imports Microsoft.Win32

Partial Module APIXMODULE

    Private Function FTPget() As Boolean
        Return (Options.tbftpuser.Text.Trim <> "") And _
          (Options.tbftppassw.Text.Trim <> "")
    End Function
End Module
