Imports System
Imports System.Windows.Forms
Imports System.Xml
Imports System.IO
Imports System.Web


''' <summary>
''' A WinForms window that synchronizes local round data with a web server on a background thread
''' and shows progress, log lines and a status icon. startSyncThread asks the server for its current
''' round_id and compares it with the round held in Main.dsRound. If they match, local XML files are
''' packed and uploaded; otherwise the server's file list is downloaded over the local files. Each
''' path ends by raising SyncCompleted. The SyncStarted and SyncCompleted handlers switch the icon
''' and the sync button. All control updates from the worker go through Invoke or BeginInvoke.
''' </summary>
Public Class Synchronize
    Public Event SyncStarted(sender As Object, e As EventArgs)
    Public Event SyncCompleted(sender As Object, e As SynchronizeEventArgs)
    ''' <summary>
    ''' A new thread is created on each button click because a Thread object can be started only
    ''' once. FormClosing aborts whichever thread this field holds at the time.
    ''' </summary>
    Dim bgwStartSync As New System.Threading.Thread(AddressOf startSyncThread)
    Dim bgwStartUpSync As New System.Threading.Thread(AddressOf startUpSync)
    ''' <summary>
    ''' The instruction list from the login call, filled by startDownSync. updateprogress reads it
    ''' to know how many rows make up 100 percent.
    ''' </summary>
    Dim scheduledDownloads As System.Data.DataSet

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
    Private Delegate Sub setProgressBarValueDelegate(v As Integer)
    Private Sub setProgressBarValue(value As Integer)
        ' Called from the worker thread, so the call is marshalled to the UI thread and this
        ' method then runs again there.
        If Me.InvokeRequired Then
            Dim d As New setProgressBarValueDelegate(AddressOf setProgressBarValue)
            Me.Invoke(d, New Object() {value})

        Else
            Me.ProgressBar1.Value = value
        End If
    End Sub
    Private Delegate Sub setButtonEnabledDelegate(v As Boolean)
    Private Sub setButtonEnabled(value As Boolean)
        If Me.InvokeRequired Then
            Dim d As New setButtonEnabledDelegate(AddressOf setButtonEnabled)
            Me.Invoke(d, New Object() {value})

        Else
            Me.btnSync.Enabled = value
        End If
    End Sub

    ''' <summary>
    ''' Converts a 1-based row position into a percentage of the downloaded instruction rows. With 4
    ''' rows, row 1 gives 25 and row 3 gives 75. With 3 rows, row 1 gives 33.33, which is narrowed
    ''' to 33 when passed as Integer.
    ''' </summary>
    Sub updateprogress(rowCount As Integer)
        If Not scheduledDownloads Is Nothing AndAlso Not scheduledDownloads.Tables(0) Is Nothing AndAlso Not scheduledDownloads.Tables(0).Rows Is Nothing Then
            Dim totalRowCount = scheduledDownloads.Tables(0).Rows.Count
            If totalRowCount > 0 Then
                setProgressBarValue(100 / totalRowCount * rowCount)
            End If
            ' The last row yields exactly 100, so the bar is reset straight to 0 once every row
            ' has been started.
            If Me.ProgressBar1.Value >= 100 Then
                setProgressBarValue(0)
            End If
        Else

            ' No instruction list has been loaded yet, so the bar simply shows zero.
            setProgressBarValue(0)


        End If
    End Sub


    Private Sub btnSync_Click(sender As System.Object, e As System.EventArgs) Handles btnSync.Click

        ' Checks only the user name and not the password. When AutoStartSyncAfterFormLoaded
        ' triggers a click, it hits this same check.
        If My.Settings.Username = "" Then
            MessageBox.Show("Bitte konfiguieren Sie einen Benutzernamen und ein Passwort bevor Sie synchronisieren")
            Exit Sub
        End If
        bgwStartSync = New System.Threading.Thread(AddressOf startSyncThread)
        bgwStartSync.Start()

    End Sub
    ''' <summary>
    ''' Runs on bgwStartSync. Any failure to reach the server or to parse its answer is logged, and
    ''' SyncCompleted is raised with default arguments.
    ''' </summary>
    Private Sub startSyncThread()
        RaiseEvent SyncStarted(Me, Nothing)
        Dim url As String = Nothing
        Try
            url = My.Settings.syncBaseUrl + "/clients/getworkinground/" + My.Settings.Username + "/" + My.Settings.Passwort
            syncLog("Requesting current Round via " + url)
            Dim workingRound As System.Data.DataSet = Functions.downloadURLByHTTPGetAndReturn(url)
            ' Uses the first row of the server answer. A missing table or row throws, and the
            ' outer Catch handles it.
            Dim serverCurrentRound = Integer.Parse(workingRound.Tables(0).Rows(0)("round_id"))
            Dim clientCurrentRound As Integer = 0

            ' If no round has been loaded locally, clientCurrentRound stays 0. That differs from
            ' any nonzero server round, so the download path is chosen.
            Try
                clientCurrentRound = Integer.Parse(Main.dsRound.Tables(0).Rows(0)("round_id"))
            Catch ex As Exception
                ' this is actually okay and happens in some cases. 
            End Try


            ' Equal rounds mean the client already works on the server's round, so its edits are
            ' pushed. A different round means the local data is replaced by the server's.
            If serverCurrentRound = clientCurrentRound Then
                upload()
            Else
                download()
            End If
        Catch ex As Exception
            syncLog("FATAL SYNC ERROR: could not login and/or fetch instructions from " + url + ": " + ex.ToString)
            RaiseEvent SyncCompleted(Me, New SynchronizeEventArgs())
        End Try
        ' Ends the worker thread itself once either path has raised SyncCompleted or the error was
        ' handled.
        bgwStartSync.Abort()

    End Sub

    ''' <summary>
    ''' Asks for confirmation before local data is overwritten. No or Cancel ends the sync by
    ''' raising SyncCompleted without downloading.
    ''' </summary>
    Private Sub download()
        Dim rundeName = ""
        Try
            ' Stays an empty string when no local round is loaded, and the prompt then names no
            ' round.
            rundeName = "für Runde " & Main.dsRound.Tables(0).Rows(0)("description")
        Catch ex As Exception
            'takes the last loaded round obviously
        End Try

        Select Case MessageBox.Show("Achtung: Wollen Sie wirklich synchronisieren? Alle Daten " + rundeName + " werden lokal gelöscht und durch die neue Runde ersetzt", "Wirklich Synchronisieren?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                'pass
            Case DialogResult.Cancel, DialogResult.No
                RaiseEvent SyncCompleted(Me, New SynchronizeEventArgs())
                Exit Sub

        End Select

        startDownSync()
    End Sub

    ''' <summary>
    ''' The status starts as completed and is raised to successful only if the login works and every
    ''' file downloads. A single failed file leaves it at completed while the remaining rows are
    ''' still tried.
    ''' </summary>
    Private Sub startDownSync()

        Dim synargs As New SynchronizeEventArgs()
        synargs.syncStatus = SynchronizeEventArgs.syncStati.completed

        Dim url As String = Nothing

        Try
            url = My.Settings.syncBaseUrl + "/clients/login/1/" + My.Settings.Username + "/" + My.Settings.Passwort
            syncLog("Login and fetching instructions from " + url)
            scheduledDownloads = Functions.downloadURLByHTTPGetAndReturn(url)
            syncLog("Successfully logged in and fetched instructions")
            Dim rowCount = 0
            Dim failed As Boolean = False
            ' Each instruction row supplies a base url and a target filename relative to the home
            ' directory.
            For Each row As System.Data.DataRow In scheduledDownloads.Tables(0).Rows
                rowCount += 1
                updateprogress(rowCount)
                ' Credentials are appended as path segments, as in the round and login calls.
                url = row("url") & "/" & My.Settings.Username & "/" & My.Settings.Passwort
                Dim filename As String = row("filename")
                syncLog("downloading " + url + " to file " + filename)
                Try
                    Dim homeDir As String = Path.GetFullPath(Functions.GetHomeDirectory + "/")
                    ' A filename such as "../x.xml" resolves above homeDir. The StartsWith test
                    ' then fails, and the IOException is caught below as a failed file.
                    Dim targetPath As String = Path.GetFullPath(Functions.GetHomeDirectory + "/" + filename)
                    If Not targetPath.StartsWith(homeDir, StringComparison.OrdinalIgnoreCase) Then
                        Throw New IOException("file " + filename + " is outside of " + homeDir)
                    End If
                    Functions.downloadURLByHTTPGetAndWriteFile(url, Functions.GetHomeDirectory + "/" + filename)
                    syncLog("successfully downloaded " + url + " to file " + Functions.GetHomeDirectory + "/" + filename)
                Catch ex As Exception
                    failed = True
                    syncLog("FATAL SYNC ERROR: could not download " + url + " to file " + filename + ": " + ex.Message)
                End Try
            Next
            If Not failed Then
                syncLog("Successfully finished sync process")
                synargs.syncStatus = SynchronizeEventArgs.syncStati.successful
            End If
        Catch ex As Exception
            syncLog("FATAL SYNC ERROR: could not login and/or fetch instructions from " + url + ": " + ex.ToString)
        End Try

        RaiseEvent SyncCompleted(Me, synargs)

    End Sub
    ''' <summary>
    ''' Reads the round description directly, without the Try used in download. A missing local
    ''' round therefore throws into startSyncThread's Catch.
    ''' </summary>
    Private Sub upload()
        Select Case MessageBox.Show("Achtung: Wollen Sie wirklich synchronisieren? Alle Daten für Runde " & Main.dsRound.Tables(0).Rows(0)("description") & " werden im Webportal gelöscht und durch die Daten ersetzt, die Sie in diesem Moment hochladen möchten.", "Wirklich Synchronisieren?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                'pass
            Case DialogResult.Cancel, DialogResult.No
                RaiseEvent SyncCompleted(Me, New SynchronizeEventArgs())
                Exit Sub

        End Select

        startUpSync()

    End Sub
    ''' <summary>
    ''' Packs tasks, orders, payments and stock XML into current.zip and uploads it. It then asks
    ''' the server to import the upload. SyncStarted is raised a second time here.
    ''' </summary>
    Private Sub startUpSync()
        Dim synargs As New SynchronizeEventArgs()
        synargs.syncStatus = SynchronizeEventArgs.syncStati.completed
        RaiseEvent SyncStarted(Me, Nothing)

        setProgressBarValue(5)

        Dim filename() As String = {Functions.GetHomeDirectory() + "/tasks.xml", Functions.GetHomeDirectory() + "/orders.xml", Functions.GetHomeDirectory() + "/payments.xml", Functions.GetHomeDirectory() + "/stock.xml"}
        Functions.tarFiles(filename, Functions.GetHomeDirectory() + "/current.zip")
        Functions.uploadFilename(My.Settings.syncBaseUrl + "/clients/uploadfile", Functions.GetHomeDirectory() + "/current.zip")
        Dim oResult As DataSet = Nothing

        ' Only the import request is guarded. Failures while packing or uploading propagate to the
        ' caller.
        Try
            oResult = Functions.downloadURLByHTTPGetAndReturn(My.Settings.syncBaseUrl + "/clients/importxmls/" + My.Settings.Username + "/" + My.Settings.Passwort)
        Catch ex As Exception
            syncLog("could not startUpSync(). Error in /clients/importxmls: " + ex.ToString)
        End Try

        ' Success requires a single table with a single importxmlstatus column whose first value
        ' is "SUCCESSFUL". Any other value is passed to the user as the event's Message. An
        ' unexpected table shape leaves the status at completed and the Message empty.
        If Not oResult Is Nothing Then
            If oResult.Tables.Count = 1 Then
                If oResult.Tables(0).Columns.Count = 1 Then
                    If oResult.Tables(0).Columns(0).Caption = "importxmlstatus" Then
                        If oResult.Tables(0).Rows(0)("importxmlstatus") = "SUCCESSFUL" Then
                            synargs.syncStatus = SynchronizeEventArgs.syncStati.successful
                            syncLog("succesfully fininished upload")
                        Else
                            synargs.Message = oResult.Tables(0).Rows(0)("importxmlstatus")
                            syncLog("ERROR fininishing upload: " + synargs.Message)
                        End If

                    End If
                End If
            End If
        End If


        setProgressBarValue(100)

        RaiseEvent SyncCompleted(Me, synargs)

        ' Aborts the thread held in bgwStartUpSync. In the shown flow, startUpSync runs on
        ' bgwStartSync, reached through upload.
        bgwStartUpSync.Abort()

    End Sub

    Private Delegate Sub setSynchronizeTextDelegate(ByVal s As String)
    Private Sub setSynchronizeText(ByVal message As String)
        ' InvokeRequired required compares the thread ID of the calling thread to the thread ID of the creating thread. 
        ' If these threads are different, it returns true.
        If Me.InvokeRequired Then
            Dim d As New setSynchronizeTextDelegate(AddressOf setSynchronizeText)
            Me.Invoke(d, New Object() {message})

        Else
            ' Prepends each line, so the newest log entry appears at the top of the box.
            Me.lbSynchronize.Text = message + vbNewLine + Me.lbSynchronize.Text
        End If
    End Sub

    ''' <summary>
    ''' Replaces every occurrence of the stored password with "***" before the text reaches the log
    ''' box, the logger or the task label. The masking is skipped when no password is set. The task
    ''' label gets the masked message without the timestamp.
    ''' </summary>
    Private Sub syncLog(ByVal message As String)
        If Not String.IsNullOrEmpty(My.Settings.Passwort) AndAlso message IsNot Nothing Then
            message = message.Replace(My.Settings.Passwort, "***")
        End If
        Dim s = Date.Now & " " & message
        setSynchronizeText(s)
        Logger.log(Logger.LogLevel.SyncLog, s)
        setLblCurrentTask(message)
    End Sub

    Public Delegate Sub setLblCurrentTaskDelegate(ByVal message As String)
    Private Sub setLblCurrentTask(ByVal message As String)
        ' InvokeRequired required compares the thread ID of the calling thread to the thread ID of the creating thread. 
        ' If these threads are different, it returns true.
        If Me.InvokeRequired Then
            Dim d As New setLblCurrentTaskDelegate(AddressOf setLblCurrentTask)
            Me.Invoke(d, New Object() {message})

        Else
            Me.lblCurrentTask.Text = message
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        lbSynchronize.Text = ""
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler SyncStarted, AddressOf onSyncStarted
        AddHandler SyncCompleted, AddressOf onSyncCompleted
    End Sub

    ''' <summary>
    ''' Handler for SyncCompleted
    ''' </summary>
    ''' <param name="sender">Is this</param>
    ''' <param name="e">success</param>
    ''' <remarks></remarks>
    Private Sub onSyncCompleted(ByVal sender As Object, ByVal e As SynchronizeEventArgs)

        setButtonEnabled(True)
        If e.syncStatus = SynchronizeEventArgs.syncStati.successful Then
            Me.BeginInvoke(New MethodInvoker(AddressOf loadHookIcon))
        Else
            Me.BeginInvoke(New MethodInvoker(AddressOf loadNothingIcon))
        End If

        If e.Message <> "" Then
            MessageBox.Show("Sync Message: " + e.Message)
        End If


    End Sub
    Private Sub onSyncSuccessfully()
        Me.BeginInvoke(New MethodInvoker(AddressOf loadHookIcon))

    End Sub

    ''' <summary>
    ''' Shows the halt icon and disables the button so that a second sync cannot start while one is
    ''' running.
    ''' </summary>
    Private Sub onSyncStarted()
        Me.BeginInvoke(New MethodInvoker(AddressOf loadHaltIcon))
        setButtonEnabled(False)
    End Sub

    Private Sub loadHaltIcon()
        Me.PictureBox1.Image = My.Resources.Resources.haltico
    End Sub
    Private Sub loadHookIcon()
        Me.PictureBox1.Image = My.Resources.Resources.hookico1
    End Sub
    Private Sub loadNothingIcon()
        Me.PictureBox1.Image = Nothing
    End Sub
    ''' <summary>
    ''' This function is run after the form is loaded. you can not do it in form_load() 
    ''' because it has to run under a different thread
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub afterFormLoaded()
        If My.Settings.AutoStartSyncAfterFormLoaded Then
            btnSync.PerformClick()
        End If

    End Sub


    ''' <summary>
    ''' Saves the whole log text, newest entry first, to the file chosen by the user. Write errors
    ''' are shown in a message box instead of being thrown.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        SaveFileDialog1.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien|*.*"
        If (SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            Try
                Functions.filePutContents(lbSynchronize.Text, SaveFileDialog1.FileName)
            Catch ex As Exception
                MsgBox("could not save file:" + SaveFileDialog1.FileName + ": " + ex.ToString)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Stops any sync still running when the window closes, so a worker does not go on touching
    ''' disposed controls.
    ''' </summary>
    Private Sub Synchronize_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bgwStartSync.Abort()
        bgwStartUpSync.Abort()
    End Sub

    Private Sub Synchronize_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

    End Sub


    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub lbSynchronize_TextChanged(sender As System.Object, e As System.EventArgs) Handles lbSynchronize.TextChanged

    End Sub

    Private Sub lblCurrentTask_Click(sender As System.Object, e As System.EventArgs) Handles lblCurrentTask.Click

    End Sub

    Private Sub TableLayoutPanel2_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel2.Paint

    End Sub
End Class
