Imports System.IO
Imports System.Net
Imports System.Reflection

''' <summary>
''' Synchronize against the portal's stand-in on a free loopback port, through the steps after the question.
''' </summary>
Public Class SyncTests
    ''' <summary>
    ''' Shared fields initialise in textual order, so this path is set before StartPortal creates
    ''' the folder and serves it.
    ''' </summary>
    Private Shared ReadOnly portalFolder As String = Path.Combine(Path.GetTempPath(), "avalon-tests", "portal-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The portal is started once for the class, and every test talks to the same portal thread.
    ''' </summary>
    Private Shared ReadOnly portalUrl As String = StartPortal()

    Private Shared Function StartPortal() As String
        ' Port 0 lets the system pick a free loopback port; its number is read and the port
        ' released for the portal.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim url = "http://localhost:" & CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Directory.CreateDirectory(portalFolder)
        ' The portal loops forever, so it runs on a background thread that does not keep the test
        ' process alive; it accepts only this account, which OpenSync sets.
        Dim server As New Threading.Thread(Sub() Portal.Main({url, portalFolder, "rep1", "geheim"})) With {.IsBackground = True}
        server.Start()
        Threading.Thread.Sleep(500)
        Return url
    End Function

    ''' <summary>
    ''' The sample round on both sides, the account set, the main window and Synchronize opened as the menu does.
    ''' </summary>
    Private Shared Function OpenSync(password As String) As Synchronize
        Dim home = WriteRound()
        ' The portal's XML files are replaced by the fresh sample round, so both sides start with
        ' the same data; the uploads folder is left alone.
        For Each f In Directory.GetFiles(portalFolder, "*.xml")
            File.Delete(f)
        Next
        For Each f In Directory.GetFiles(home, "*.xml")
            File.Copy(f, Path.Combine(portalFolder, Path.GetFileName(f)))
        Next
        My.Settings.syncBaseUrl = portalUrl
        My.Settings.Username = "rep1"
        My.Settings.Passwort = password
        ' The menu shows Synchronize without blocking, and its default instance is returned.
        OpenMain().SynchronisierenToolStripMenuItem1.PerformClick()
        Return My.Forms.Synchronize
    End Function

    ''' <summary>
    ''' Calls a private step of Synchronize by name and returns the args of SyncCompleted, or
    ''' Nothing if the step raised none; handlers of earlier runs stay attached but set only their
    ''' own variables.
    ''' </summary>
    Private Shared Function Run(sync As Synchronize, steps As String) As SynchronizeEventArgs
        Dim completed As SynchronizeEventArgs = Nothing
        AddHandler sync.SyncCompleted, Sub(s, e) completed = e
        GetType(Synchronize).GetMethod(steps, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sync, Nothing)
        Application.DoEvents()
        Return completed
    End Function

    <Fact>
    Public Sub DownloadReplacesTheRoundAndReloadsTheMainWindow()
        Dim sync = OpenSync("geheim")
        Dim home = Functions.GetHomeDirectory()
        ' An old local tasks.xml with a single task shows that the download replaces the file
        ' rather than merging it.
        WriteTable("tasks.xml", "task", "id,is_done:Boolean,manufacturer,store,headline,description,comment_rep", {"9", False, "1", "1", "Alt", "", ""})
        Assert.Equal(SynchronizeEventArgs.syncStati.successful, Run(sync, "startDownSync").syncStatus)
        Assert.Equal(File.ReadAllBytes(Path.Combine(portalFolder, "tasks.xml")), File.ReadAllBytes(Path.Combine(home, "tasks.xml")))
        Assert.Equal("Regal auffüllen", My.Forms.Main.dgvTasks.Rows(0).Cells("headline").Value)
        Assert.Contains("Successfully finished sync process", sync.lbSynchronize.Text)
        ' A file that cannot be written fails the sync.
        File.Delete(Path.Combine(home, "stock.xml"))
        ' A directory under the file's name blocks writing it, so the status is completed, not
        ' successful.
        Directory.CreateDirectory(Path.Combine(home, "stock.xml"))
        Assert.Equal(SynchronizeEventArgs.syncStati.completed, Run(sync, "startDownSync").syncStatus)
        ' No at the question ends the sync, so that it can be started again.
        Dim ended As SynchronizeEventArgs = Nothing
        ' download asks a question first; answered No, it must still raise SyncCompleted.
        AnswerMessageBox(DialogResult.No, Sub() ended = Run(sync, "download"))
        Assert.NotNull(ended)
    End Sub

    <Fact>
    Public Sub UploadIsImportedByThePortal()
        Dim sync = OpenSync("geheim")
        My.Forms.Main.dgvTasks.Rows(0).Cells("comment_rep").Value = "gemacht"
        ' Saving first puts the comment into tasks.xml, the file the upload sends.
        My.Forms.Main.btnSaveAll.PerformClick()
        Assert.Equal(SynchronizeEventArgs.syncStati.successful, Run(sync, "startUpSync").syncStatus)
        ' The portal has imported the uploaded archive into its own tasks.xml.
        Assert.Contains("gemacht", File.ReadAllText(Path.Combine(portalFolder, "tasks.xml")))
        Assert.Contains("succesfully fininished upload", sync.lbSynchronize.Text)
        ' Without payments.xml nothing is uploaded, and the sync ends as failed.
        My.Forms.Main.dgvTasks.Rows(0).Cells("comment_rep").Value = "nochmal"
        My.Forms.Main.btnSaveAll.PerformClick()
        File.Delete(Path.Combine(Functions.GetHomeDirectory(), "payments.xml"))
        Dim ended As SynchronizeEventArgs = Nothing
        ' startSyncThread asks first; after Yes, the upload fails for the missing file.
        AnswerMessageBox(DialogResult.Yes, Sub() ended = Run(sync, "startSyncThread"))
        Assert.Equal(SynchronizeEventArgs.syncStati.completed, ended.syncStatus)
        Assert.DoesNotContain("nochmal", File.ReadAllText(Path.Combine(portalFolder, "tasks.xml")))
    End Sub

    <Fact>
    Public Sub WrongPasswordShowsThePortalsErrorAndChangesNothing()
        Dim sync = OpenSync("xyz123")
        Dim tasks = File.ReadAllText(Path.Combine(Functions.GetHomeDirectory(), "tasks.xml"))
        ' The portal answers a wrong password with a table named error, whose text reaches the
        ' status box.
        Run(sync, "startDownSync")
        Assert.Contains("Benutzername oder Passwort falsch", sync.lbSynchronize.Text)
        Assert.NotNull(Run(sync, "startSyncThread"))
        ' The password that was sent is not echoed to the status box.
        Assert.DoesNotContain("xyz123", sync.lbSynchronize.Text)
        Assert.Equal(tasks, File.ReadAllText(Path.Combine(Functions.GetHomeDirectory(), "tasks.xml")))
        My.Settings.Username = ""
        ' With no user name, the sync button does not start but asks for one in a message box.
        Assert.StartsWith("Bitte konfiguieren Sie einen Benutzernamen", AnswerMessageBox(DialogResult.OK, Sub() sync.btnSync.PerformClick()))
    End Sub
End Class
