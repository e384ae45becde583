Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Runtime.InteropServices
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Web
Imports System.Net
Public Class Functions

    Public Shared Function fileGetContents(fullpath As String) As String
        Dim strsr As New StreamReader(fullpath)
        Dim data As String = strsr.ReadToEnd()
        strsr.Close()

        Return data
    End Function

    ''' <summary>
    ''' The values follow the deflate levels 0 to 9 used by SharpZipLib.
    ''' </summary>
    Public Enum ZipLevels As Integer
        none = 0
        ultralight = 1
        verylight = 2
        light = 3
        medium = 4
        strong = 5
        verystrong = 6
        ultrastrong = 7
        divine = 8
        infinite = 9
    End Enum

    Public Shared Sub compressFile(sourcePath As String, destinationPath As String, level As ZipLevels)
        compressFileZIP(sourcePath, destinationPath, level)
    End Sub

    Public Shared Sub tarFiles(sourceFiles() As String, tarFile As String)
        Dim finished As Boolean = False
        Dim errorMessage, stackTrace As String
        Dim fileStream As New FileStream(tarFile, FileMode.Create, FileAccess.ReadWrite)
        Dim tarOutputStream As New ICSharpCode.SharpZipLib.Tar.TarOutputStream(fileStream)
        Try
            For Each sourceFile As String In sourceFiles
                Dim tmpEntry As ICSharpCode.SharpZipLib.Tar.TarEntry = ICSharpCode.SharpZipLib.Tar.TarEntry.CreateEntryFromFile(sourceFile)
                ' Only the file name is kept, so folders are dropped and two sources with the same
                ' name give duplicate entries.
                tmpEntry.Name = Path.GetFileName(tmpEntry.Name)
                tarOutputStream.PutNextEntry(tmpEntry)
                Using tmpFileStream As New FileStream(sourceFile, FileMode.Open)
                    ' CInt limits each file to the Integer range of about 2 GB.
                    Dim tmpBytesToFile As Byte() = New Byte(CInt(tmpFileStream.Length) - 1) {}
                    tmpFileStream.Read(tmpBytesToFile, 0, tmpFileStream.Length)
                    For Each b As Byte In tmpBytesToFile
                        tarOutputStream.WriteByte(b)
                    Next
                End Using
                tarOutputStream.CloseEntry()
            Next
            finished = True
        Catch ex As Exception
            errorMessage = ex.Message
            stackTrace = ex.StackTrace
        End Try
        ' The streams are closed even after a failed entry; the error is then thrown, so a partial
        ' archive left on disk is not taken for a whole one.
        tarOutputStream.Close()
        fileStream.Close()
        If Not finished Then
            Throw New IOException("could not write " + tarFile + ": " + errorMessage + vbNewLine + stackTrace)
        End If
    End Sub

    Public Shared Sub compressFileGZIP(sourcePath As String, destinationPath As String)
        Dim fileStream As New FileStream(destinationPath, FileMode.Create)
        Dim zipStream As New ICSharpCode.SharpZipLib.GZip.GZipOutputStream(fileStream)
        ' The archive holds the file's bytes as they are, text or binary.
        Dim byteData() As Byte = File.ReadAllBytes(sourcePath)
        zipStream.Write(byteData, 0, byteData.Length)
        zipStream.Close()

    End Sub

    Public Shared Sub compressFileZIP(sourcePath As String, destinationPath As String, level As ZipLevels)


        Dim data() As Byte = File.ReadAllBytes(sourcePath)

        ' The entry is always named data.xml, whatever the source file is called.
        Dim ze As New ZipEntry("data.xml")
        Dim outZipStream As New ZipOutputStream(File.Create(destinationPath))
        ' The enum value is passed as the deflate level 0 to 9; 0 stores the data uncompressed.
        outZipStream.SetLevel(level)
        outZipStream.PutNextEntry(ze)
        outZipStream.Write(data, 0, data.Length)

        outZipStream.Finish()
        ' Closing also closes the file stream created by File.Create.
        outZipStream.Close()
    End Sub

    Public Shared Function fileGetContentsCompressed(fullpath As String) As String
        compressFile(fullpath, fullpath + ".zip", ZipLevels.infinite)
        Return fileGetContents(fullpath + ".zip")
    End Function

    Public Shared Function filePutContents(strdata As String, fullpath As String)
        Dim strsw As New StreamWriter(fullpath)
        strsw.Write(strdata)
        strsw.Close()
        ' Always returns True; a write failure surfaces only as an exception.
        Return True
    End Function

    Public Shared Sub printStackTrace()
        Dim st As New StackTrace()
        For i As Integer = 0 To st.FrameCount - 1
            Console.WriteLine(st.GetFrame(i).GetMethod().Name)
        Next
    End Sub

    Public Shared Function MD5StringHash(ByVal strString As String) As String
        Dim md5 As MD5CryptoServiceProvider
        Dim bytValue() As Byte
        Dim bytHash() As Byte
        Dim strReturn As String
        Dim strTemp As String
        Dim i As Integer

        md5 = New MD5CryptoServiceProvider

        strReturn = ""
        strTemp = ""

        ' ASCII encoding turns every non-ASCII character into "?", so strings that differ only in
        ' such characters hash the same.
        bytValue = System.Text.Encoding.ASCII.GetBytes(strString)
        bytHash = md5.ComputeHash(bytValue)

        For i = 0 To bytHash.Length - 1
            strTemp = Hex(bytHash(i))

            ' Hex drops leading zeros, so each byte is padded to two digits; byte 10 gives "A",
            ' padded to "0A", and the full hash is always 32 uppercase hex characters.
            If Len(strTemp) = 1 Then
                strTemp = "0" & strTemp
            End If

            strReturn &= strTemp
        Next

        Return strReturn

    End Function

    Public Shared Sub CreateHomeDirectory()
        If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "/" + Application.CompanyName + "/" + Application.ProductName) Then
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "/" + Application.CompanyName + "/" + Application.ProductName)
        End If
    End Sub

    Public Shared Function GetHomeDirectory() As String
        ' Must match the path built in CreateHomeDirectory; Windows accepts the forward slashes.
        Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "/" + Application.CompanyName + "/" + Application.ProductName
    End Function

    Public Shared Sub compressFiles(ByVal sourcePaths() As String, destinationPath As String, level As ZipLevels)
        Dim outZipStream As New ZipOutputStream(File.Create(destinationPath))
        outZipStream.SetLevel(level)
        For Each sourcePath In sourcePaths
            ' Entries are named by file name only, so sources with the same name in different
            ' folders collide.
            Dim ze As New ZipEntry(System.IO.Path.GetFileName(sourcePath))
            outZipStream.PutNextEntry(ze)

            Dim data() As Byte = File.ReadAllBytes(sourcePath)
            outZipStream.Write(data, 0, data.Length)
        Next
        outZipStream.Finish()
        outZipStream.Close()

    End Sub

    Public Shared Sub uploadXML(name As String)
        uploadFile(name, fileGetContents(GetHomeDirectory() & "/" & name))
    End Sub
    Public Shared Sub uploadFile(dstFilename As String, fileContents As String)
        Dim data As String = ""
        ' Each value is URL-encoded so that "&" or "=" inside a name or password cannot split the
        ' form fields.
        data = "user=" + HttpUtility.UrlEncode(My.Settings.Username) + "&pass=" + HttpUtility.UrlEncode(My.Settings.Passwort) + "&filename=" + HttpUtility.UrlEncode(dstFilename)
        Try
            data = data + "&data=" + HttpUtility.UrlEncode(fileContents)
        Catch ex As Exception
            Logger.log(Logger.LogLevel.ErrorLog, "could not upload xml: " + ex.ToString)
        End Try

        uploadByHTTP(My.Settings.syncBaseUrl & "/clients/uploadfile", data)
    End Sub

    Public Shared Sub uploadFilename(url As String, srcFilename As String)
        Dim data As String = ""

        data = "user=" + HttpUtility.UrlEncode(My.Settings.Username) + "&pass=" + HttpUtility.UrlEncode(My.Settings.Passwort) + "&filename=" & HttpUtility.UrlEncode(Path.GetFileName(srcFilename))
        Try
            ' The form data ends with the empty urlencodeddata field, so the encoded file bytes
            ' appended in uploadFileByHTTP become its value.
            data = data + "&urlencodeddata="
        Catch ex As Exception
            Logger.log(Logger.LogLevel.ErrorLog, "could not upload xml: " + ex.ToString)
        End Try

        uploadFileByHTTP(url, data, srcFilename)
    End Sub

    Public Shared Function readFileIntoByteArray(filename As String) As Byte()
        Dim filelength As Long
        Dim filecontents As System.IO.FileStream


        Dim fileinfo As New System.IO.FileInfo(filename)
        filecontents = fileinfo.OpenRead()

        filelength = filecontents.Length
        ' An empty file gives Nothing rather than an empty array.
        If filelength > 0 Then
            ' The upper bound is length minus one, so a 10-byte file gives indexes 0 to 9.
            Dim byteArray(filelength - 1) As Byte
            filecontents.Read(byteArray, 0, filelength)
            filecontents.Close()
            Return byteArray
        End If

        filecontents.Close()
        Return Nothing
    End Function

    Private Shared Sub uploadFileByHTTP(url As String, predata As String, srcFilename As String)

        Dim data As Byte() = Functions.readFileIntoByteArray(srcFilename)
        ' UrlEncode yields only ASCII characters, so the ASCII encoding below keeps every byte of
        ' the file.
        Dim rfc2396data As String = HttpUtility.UrlEncode(data)
        Dim httppostdata As String = predata + rfc2396data

        Dim myHttpWebRequest As HttpWebRequest = DirectCast(System.Net.WebRequest.Create(url), HttpWebRequest)
        myHttpWebRequest.ContentType = "application/x-www-form-urlencoded"
        Dim myASCIIEncoding As New ASCIIEncoding()
        Dim postBuffer As [Byte]() = myASCIIEncoding.GetBytes(httppostdata)
        ' ContentLength must equal the byte count written below and must be set before
        ' GetRequestStream is called.
        myHttpWebRequest.ContentLength = postBuffer.Length
        myHttpWebRequest.Method = "POST"


        Dim newStream As Stream = myHttpWebRequest.GetRequestStream()
        newStream.Write(postBuffer, 0, postBuffer.Length)
        newStream.Close()
        Dim myHttpWebResponse As WebResponse = myHttpWebRequest.GetResponse()
        myHttpWebResponse.Close()
    End Sub

    Private Shared Sub uploadByHTTP(url As String, httppostdata As String)


        Dim myHttpWebRequest As HttpWebRequest = DirectCast(System.Net.WebRequest.Create(url), HttpWebRequest)
        myHttpWebRequest.ContentType = "application/x-www-form-urlencoded"
        Dim myASCIIEncoding As New ASCIIEncoding()
        ' The form data is expected to be URL-encoded already; any non-ASCII character left in it
        ' would be sent as "?".
        Dim postBuffer As [Byte]() = myASCIIEncoding.GetBytes(httppostdata)
        myHttpWebRequest.ContentLength = postBuffer.Length
        myHttpWebRequest.Method = "POST"


        Dim newStream As Stream = myHttpWebRequest.GetRequestStream()
        newStream.Write(postBuffer, 0, postBuffer.Length)
        newStream.Close()
        Dim myHttpWebResponse As WebResponse = myHttpWebRequest.GetResponse()
        myHttpWebResponse.Close()
    End Sub

    Public Shared Function downloadURLByHTTPGetAndReturn(url As String) As DataSet

        Dim myHttpWebRequest As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
        myHttpWebRequest.Method = "GET"


        Dim response As HttpWebResponse = DirectCast(myHttpWebRequest.GetResponse(), HttpWebResponse)
        Dim stream As Stream = response.GetResponseStream()

        Dim ds As New DataSet


        If My.Settings.debugXMLs Then
            Try
                Logger.log(Logger.LogLevel.InfoLog, "trying to debug downloaded xml into homedir: " + Functions.GetHomeDirectory)

                ' The "s" format has the pattern yyyy-MM-ddTHH:mm:ss, and its colons are replaced
                ' because Windows file names cannot contain them.
                Dim filename As String = Functions.GetHomeDirectory + "/" + String.Format("{0:s}", DateTime.Now).Replace(":", "_") + ".xml"
                Dim fileStream As New FileStream(filename, FileMode.Create)
                ' A VB array bound is the upper index, so this buffer holds 257 bytes, of which
                ' only 256 are filled per read.
                Dim buffer() As Byte = New Byte(256) {}
                Dim bytesContained As Integer = stream.Read(buffer, 0, 256)

                While (bytesContained > 0)
                    fileStream.Write(buffer, 0, bytesContained)
                    bytesContained = stream.Read(buffer, 0, 256)
                End While
                stream.Close()
                fileStream.Close()

                ' The response is reopened from the saved copy, so ReadXml parses exactly the
                ' bytes written to disk.
                stream = New FileStream(filename, FileMode.Open)

                Logger.log(Logger.LogLevel.ErrorLog, "successfully wrote importxmls.xml into homedir: " + Functions.GetHomeDirectory)
            Catch ex As Exception

            End Try

        End If

        ds.ReadXml(stream)
        stream.Close()


        ' The portal reports an error as one table with one column named webportalerror; the value
        ' in its first row becomes the exception message.
        If ds.Tables.Count = 1 Then
            If ds.Tables(0).Columns.Count = 1 Then
                If ds.Tables(0).Columns.Item(0).Caption = "webportalerror" Then
                    Throw New Exception(CStr(ds.Tables(0).Rows(0).Item("webportalerror")))
                End If
            End If
        End If

        Return ds
    End Function

    Public Shared Sub downloadURLByHTTPGetAndWriteFile(url As String, filename As String)

        ' The file is removed first because FileMode.CreateNew below throws if the file still
        ' exists.
        If System.IO.File.Exists(filename) Then
            System.IO.File.Delete(filename)
        End If

        ' Delete does not throw for every failure, so the file's absence is checked again before
        ' downloading.
        If System.IO.File.Exists(filename) Then
            Throw New Exception("could not delete file: " & filename)
        End If

        Dim myHttpWebRequest As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
        myHttpWebRequest.Method = "GET"
        Dim response As HttpWebResponse = DirectCast(myHttpWebRequest.GetResponse(), HttpWebResponse)
        Using stream As Stream = response.GetResponseStream()
            ' Holds 513 bytes, of which at most 512 are used per read.
            Dim buffer(512) As Byte

            Using fileStream As New FileStream(filename, FileMode.CreateNew)
                Dim bytesContained As Integer = stream.Read(buffer, 0, 512)
                While (bytesContained > 0)
                    fileStream.Write(buffer, 0, bytesContained)

                    bytesContained = stream.Read(buffer, 0, 512)
                End While

            End Using
        End Using


    End Sub

    Public Shared Function createDirectoryAndCheckIfCreated(path As String) As Boolean
        If System.IO.Directory.Exists(path) Then
            Return True
        End If


        ' Errors are ignored here; the Exists check below decides the result, so callers get False
        ' instead of an exception.
        Try
            System.IO.Directory.CreateDirectory(path)
        Catch ex As Exception

        End Try


        If System.IO.Directory.Exists(path) Then
            Return True
        Else
            Logger.log(Logger.LogLevel.ErrorLog, "could not create directory: " & path)
            Return False
        End If
    End Function


    Public Shared Sub parseXMLByHTTPGet(url As String)
        ' Every call writes to the same tmp.xml, replacing the previous download.
        Dim filename As String = Functions.GetHomeDirectory + "/tmp.xml"
        downloadURLByHTTPGetAndWriteFile(url, filename)
    End Sub

End Class
