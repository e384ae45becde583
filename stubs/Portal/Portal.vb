' Stand-in for the web portal: a small HTTP server on System.Net.HttpListener that answers the requests
' of Synchronize and Functions with the files of one round kept in a data folder, and accepts one account.
' Start: mono Portal.exe http://localhost:8090/ <data folder> <user> <password>
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Imports ICSharpCode.SharpZipLib.Tar

Public Module Portal
    Private baseUrl, dataFolder, user, pass As String

    Public Sub Main(args() As String)
        baseUrl = args(0).TrimEnd("/"c)
        dataFolder = Path.GetFullPath(args(1))
        user = args(2)
        pass = args(3)
        Dim listener As New HttpListener()
        listener.Prefixes.Add(baseUrl & "/")
        listener.Start()
        Console.WriteLine("portal on " & baseUrl & " with " & dataFolder)
        Do
            Dim context = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
                context.Response.StatusCode = 500
            End Try
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' GET clients/{getworkinground|login/1|importxmls|file/NAME}/USER/PASS, POST clients/uploadfile.
    ''' </summary>
    Private Sub Answer(context As HttpListenerContext)
        Dim parts = context.Request.Url.AbsolutePath.Substring(New Uri(baseUrl & "/").AbsolutePath.Length).Split("/"c)
        Console.WriteLine(context.Request.HttpMethod & " " & String.Join("/", parts.Take(2)))
        Dim response = context.Response.OutputStream
        Dim form As Dictionary(Of String, String) = Nothing
        If context.Request.HttpMethod = "POST" Then
            form = ReadForm(context.Request.InputStream)
        End If
        Dim givenUser = If(form Is Nothing, parts(parts.Length - 2), HttpUtility.UrlDecode(form("user")))
        Dim givenPass = If(form Is Nothing, parts(parts.Length - 1), HttpUtility.UrlDecode(form("pass")))
        If givenUser <> user OrElse givenPass <> pass Then
            WriteTable(response, "error", {"webportalerror"}, {"Benutzername oder Passwort falsch"})
            Return
        End If
        Select Case parts(1)
            Case "getworkinground"
                Dim round As New DataSet()
                round.ReadXml(Path.Combine(dataFolder, "round.xml"))
                round.WriteXml(response)
            Case "login"
                Dim files As New List(Of Object())
                For Each f In Directory.GetFiles(dataFolder, "*.xml")
                    files.Add({baseUrl & "/clients/file/" & Path.GetFileName(f), Path.GetFileName(f)})
                Next
                WriteTable(response, "file", {"url", "filename"}, files.ToArray())
            Case "file"
                Dim bytes = File.ReadAllBytes(Path.Combine(dataFolder, Path.GetFileName(parts(2))))
                response.Write(bytes, 0, bytes.Length)
            Case "uploadfile"
                Dim target = Path.Combine(dataFolder, "uploads", Path.GetFileName(HttpUtility.UrlDecode(form("filename"))))
                Directory.CreateDirectory(Path.GetDirectoryName(target))
                If form.ContainsKey("urlencodeddata") Then
                    File.WriteAllBytes(target, HttpUtility.UrlDecodeToBytes(form("urlencodeddata")))
                Else
                    File.WriteAllText(target, HttpUtility.UrlDecode(form("data")))
                End If
            Case "importxmls"
                WriteTable(response, "import", {"importxmlstatus"}, {Import()})
        End Select
    End Sub

    ''' <summary>
    ''' Puts tasks, orders, payments and stock from the uploaded current.zip, a tar archive, in place of
    ''' the round's files; returns SUCCESSFUL or the error's text.
    ''' </summary>
    Private Function Import() As String
        Dim archive = Path.Combine(dataFolder, "uploads", "current.zip")
        If Not File.Exists(archive) Then Return "Keine Daten hochgeladen"
        Try
            Using tar As New TarInputStream(File.OpenRead(archive), Encoding.UTF8)
                Dim entry = tar.GetNextEntry()
                While entry IsNot Nothing
                    If {"tasks.xml", "orders.xml", "payments.xml", "stock.xml"}.Contains(entry.Name) Then
                        Using target = File.Create(Path.Combine(dataFolder, entry.Name))
                            tar.CopyEntryContents(target)
                        End Using
                    End If
                    entry = tar.GetNextEntry()
                End While
            End Using
            File.Delete(archive)
            Return "SUCCESSFUL"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Private Function ReadForm(body As Stream) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each pair In New StreamReader(body, Encoding.ASCII).ReadToEnd().Split("&"c)
            Dim nameAndValue = pair.Split({"="c}, 2)
            form(nameAndValue(0)) = If(nameAndValue.Length > 1, nameAndValue(1), "")
        Next
        Return form
    End Function

    Private Sub WriteTable(response As Stream, table As String, columns() As String, ParamArray rows As Object()())
        Dim ds As New DataSet()
        Dim t = ds.Tables.Add(table)
        For Each c In columns
            t.Columns.Add(c)
        Next
        For Each r In rows
            t.Rows.Add(r)
        Next
        ds.WriteXml(response)
    End Sub
End Module
