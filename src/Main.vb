Public Class Main
    Dim dsTasks As DataSet = New DataSet()
    Dim dsStores As DataSet = New DataSet()
    Dim dsOrders As DataSet = New DataSet()
    Dim dsStock As DataSet = New DataSet()
    Dim dsPayments As DataSet = New DataSet()
    Public dsRound As DataSet = New DataSet()
    Public dsDistributors As DataSet
    Dim dsManufacturers As DataSet = New DataSet()
    Dim dsUsers As DataSet = New DataSet()
    Dim _view As DataView
    ''' <summary>
    ''' Keyed by Mode and filled by initStillOpen; the StillOpen property only reads and replaces
    ''' entries in it.
    ''' </summary>
    Dim _stillOpen As Hashtable

    Dim _currentchain As String
    Dim _distributorSelected As String

    Dim _loggedInUsername As String
    Private _storesLoaded As Boolean = False
    ''' <summary>
    ''' Assigning True does not store True. The exitGracefully setter asks whether to save, and it
    ''' keeps True only for Yes or No. For Cancel it stays False, so e.Cancel below keeps the form
    ''' open.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        exitGracefully = True
        e.Cancel = Not exitGracefully
    End Sub

    ''' <summary>
    ''' This must run before any updateStillOpen call. The StillOpen getter throws for a missing
    ''' mode, and the setter calls Remove on this table. Every mode starts as not open.
    ''' </summary>
    Private Sub initStillOpen()
        _stillOpen = New Hashtable()

        _stillOpen.Add(Mode.Payments, False)
        _stillOpen.Add(Mode.Stock, False)
        _stillOpen.Add(Mode.Tasks, False)
        _stillOpen.Add(Mode.Orders, False)
    End Sub

    ''' <summary>
    ''' The setter removes the entry before adding it, because Hashtable.Add throws on a duplicate
    ''' key. The getter scans every entry and throws when the mode was never added.
    ''' </summary>
    Default Public Property StillOpen(ByVal aMode As Mode) As Boolean
        Get
            Dim d As DictionaryEntry
            For Each d In _stillOpen
                If d.Key = aMode Then
                    Return d.Value
                End If
            Next
            Throw New Exception("no mode: " & aMode & " found")
        End Get
        Set(ByVal aValue As Boolean)
            _stillOpen.Remove(aMode)
            _stillOpen.Add(aMode, aValue)
        End Set
    End Property

    ''' <summary>
    ''' Tasks count as open if any row for the selected manufacturer and store has is_done false.
    ''' With no manufacturer selected, or no tasks table, the answer is not open.
    ''' </summary>
    Private Function isTasksStillOpen() As Boolean

        If Not dsTasks Is Nothing Then
            If dsTasks.Tables.Count > 0 Then

                If cbManufacturers.SelectedIndex < 0 Then
                    Return False
                Else
                    Dim manuRow As DataRowView
                    Dim storeRow As DataRowView
                    Dim row As DataRow
                    For Each row In dsTasks.Tables(0).Rows
                        manuRow = cbManufacturers.Items(cbManufacturers.SelectedIndex)
                        If row("manufacturer") = manuRow("id") Then
                            storeRow = cbStores.Items(cbStores.SelectedIndex)
                            If row("store") = storeRow("id") Then
                                If Not row("is_done") Then
                                    Return True
                                End If

                            End If
                        End If
                    Next
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Orders count as open when there is no data at all, or no row matches the selected
    ''' manufacturer and store. They are also open when any matching row has a blank distributor,
    ''' date_ordered, ordernumber or amount. Example: two matching rows, one without an ordernumber,
    ''' gives True. One complete row alone gives False.
    ''' </summary>
    Private Function isOrdersStillOpen() As Boolean
        If Not dsOrders Is Nothing Then
            If dsOrders.Tables.Count > 0 Then
                If dsOrders.Tables(0).Rows.Count > 0 Then
                    Dim found As Integer = 0
                    Dim manuRow As DataRowView
                    Dim storeRow As DataRowView
                    Dim row As DataRow
                    If cbManufacturers.SelectedIndex < 0 Then Return True
                    For Each row In dsOrders.Tables(0).Rows
                        manuRow = cbManufacturers.Items(cbManufacturers.SelectedIndex)
                        ' Rows with a null manufacturer are skipped, so they never count toward
                        ' found.
                        If Not row("manufacturer") Is System.DBNull.Value Then
                            If Integer.Parse(row("manufacturer")) = Integer.Parse(manuRow("id")) Then
                                storeRow = cbStores.Items(cbStores.SelectedIndex)
                                If row("store") = storeRow("id") Then
                                    found += 1
                                    If Not (row("distributor").ToString.Trim = "" OrElse row("date_ordered").ToString.Trim = "" _
                                    OrElse row("ordernumber").ToString.Trim = "" OrElse row("amount").ToString.Trim = "") Then
                                        'kann Auftrag ausgeführt werden
                                    Else
                                        Return True
                                    End If
                                End If
                            End If
                        End If

                    Next
                    If found <= 0 Then
                        Return True
                    Else
                        Return False
                    End If

                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Only rows marked shouldbechecked "y" with an empty rep comment are judged. A rep comment
    ''' exempts a row. GoTo bogus jumps to Next and moves on to the following row.
    ''' </summary>
    Private Function isStockStillOpen() As Boolean
        If Not dsStock Is Nothing Then
            If dsStock.Tables.Count > 0 Then
                Dim manuRow As DataRowView
                Dim storeRow As DataRowView
                Dim row As DataRow
                For Each row In dsStock.Tables(0).Rows
                    If cbManufacturers.SelectedIndex >= 0 Then
                        manuRow = cbManufacturers.Items(cbManufacturers.SelectedIndex)


                        If row("manufacturer") = manuRow("id") Then
                            storeRow = cbStores.Items(cbStores.SelectedIndex)

                            If row("store") = storeRow("id") Then

                                If Not row("shouldbechecked").ToString.Trim.ToLower = "y" Then GoTo bogus
                                If Not row("comment_rep").ToString.Trim.ToLower = "" Then GoTo bogus
                                ' A price that fails to parse counts as open, the same as a zero
                                ' or negative price.
                                Try
                                    If Not Double.Parse(row("actual_price")) > 0 Then
                                        Return True
                                    End If
                                Catch ex As Exception
                                    Return True
                                End Try


                                ' With a valid price, the row is open when stock or order_size is
                                ' blank, or both are "0". Example: stock "0" with order_size "5"
                                ' is done. Stock "0" with order_size "0" is open.
                                If row("stock").ToString.Trim.ToLower = "" AndAlso row("order_size").ToString.Trim.ToLower = "" Then
                                    Return True
                                ElseIf row("stock").ToString.Trim.ToLower = "0" AndAlso row("order_size").ToString.Trim.ToLower = "0" Then
                                    Return True
                                ElseIf row("stock").ToString.Trim.ToLower = "" Then
                                    Return True
                                ElseIf row("order_size").ToString.Trim.ToLower = "" Then
                                    Return True
                                End If
                            End If
                        End If
                    End If
bogus:
                Next

            End If
        End If
        Return False
    End Function

    Private Function isPaymentsStillOpen() As Boolean
        If Not dsPayments Is Nothing Then
            If dsPayments.Tables.Count > 0 Then
                Dim manuRow As DataRowView
                Dim row As DataRow
                For Each row In dsPayments.Tables(0).Rows
                    If cbManufacturers.SelectedIndex >= 0 Then
                        manuRow = cbManufacturers.Items(cbManufacturers.SelectedIndex)
                        If row("manufacturer") = manuRow("id") Then
                            ' cbStores has no ValueMember, so SelectedValue is the bound
                            ' DataRowView itself, and "id" is read from it.
                            If (row("store") = CType(cbStores.SelectedValue, DataRowView)("id")) Then
                                If Not row("is_done") Then Return True
                            End If
                        End If
                    End If
                Next
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' All four flags are recomputed first, then the icons are drawn once from the stored flags.
    ''' </summary>
    Public Sub updateStillOpen()
        If cbStores Is Nothing Or cbManufacturers Is Nothing Then Exit Sub

        StillOpen(Mode.Orders) = isOrdersStillOpen()
        StillOpen(Mode.Payments) = isPaymentsStillOpen()
        StillOpen(Mode.Stock) = isStockStillOpen()
        StillOpen(Mode.Tasks) = isTasksStillOpen()
        updateStillOpenIcon()
    End Sub

    Public Sub updateStillOpenIcon()
        updateStillOpenIconInButtons()
        updateStillOpenIconInStatusBar()
    End Sub

    ''' <summary>
    ''' haltico marks a mode that is still open; hookico1 marks a finished one.
    ''' </summary>
    Private Sub updateStillOpenIconInButtons()
        If StillOpen(Mode.Orders) Then
            btnOrders.Image = My.Resources.haltico
        Else
            btnOrders.Image = My.Resources.hookico1
        End If

        If StillOpen(Mode.Payments) Then
            btnPayments.Image = My.Resources.haltico
        Else
            btnPayments.Image = My.Resources.hookico1
        End If

        If StillOpen(Mode.Stock) Then
            btnStock.Image = My.Resources.haltico
        Else
            btnStock.Image = My.Resources.hookico1
        End If

        If StillOpen(Mode.Tasks) Then
            btnTasks.Image = My.Resources.haltico
        Else
            btnTasks.Image = My.Resources.hookico1
        End If
    End Sub

    Private Sub updateStillOpenIconInStatusBar()
        ' Item(1) is the second column of the store and manufacturer rows, used as their display
        ' name. When either combo has no selection, the previous descriptions stay.
        If (cbStores.SelectedIndex >= 0 And cbManufacturers.SelectedIndex >= 0) Then

            toolstripDescriptionTasks.Text = "im " & cbStores.Items(cbStores.SelectedIndex).row.item(1) & " für " & cbManufacturers.Items(cbManufacturers.SelectedIndex).row.item(1)
            toolstripDescriptionOrders.Text = "im " & cbStores.Items(cbStores.SelectedIndex).row.item(1) & " für " & cbManufacturers.Items(cbManufacturers.SelectedIndex).row.item(1)
            toolstripDescriptionPayments.Text = "im " & cbStores.Items(cbStores.SelectedIndex).row.item(1) & " für " & cbManufacturers.Items(cbManufacturers.SelectedIndex).row.item(1)
            toolstripDescriptionStock.Text = "im " & cbStores.Items(cbStores.SelectedIndex).row.item(1) & " für " & cbManufacturers.Items(cbManufacturers.SelectedIndex).row.item(1)
        End If


        If StillOpen(Mode.Orders) Then
            tsddbOrders.Image = My.Resources.haltico
        Else
            tsddbOrders.Image = My.Resources.hookico1
        End If
        If StillOpen(Mode.Payments) Then
            tsddbPayments.Image = My.Resources.haltico
        Else
            tsddbPayments.Image = My.Resources.hookico1
        End If
        If StillOpen(Mode.Stock) Then
            tsddbStock.Image = My.Resources.haltico
        Else
            tsddbStock.Image = My.Resources.hookico1
        End If
        If StillOpen(Mode.Tasks) Then
            tsddbTasks.Image = My.Resources.haltico
        Else
            tsddbTasks.Image = My.Resources.hookico1
        End If
    End Sub


    ''' <summary>
    ''' In Stock mode, only itemnumber_ columns whose name contains the chain are shown. Example:
    ''' chain "cos" shows itemnumber_cos and hides itemnumber_msb. An empty chain matches every
    ''' itemnumber column. The value must not be Nothing in Stock mode, because ToLower is called on
    ''' it.
    ''' </summary>
    Public Property CurrentChain() As String
        Get
            Return _currentchain
        End Get
        Set(ByVal aValue As String)
            _currentchain = aValue
            If CurrentMode = Mode.Stock Then
                For i As Integer = 0 To dgvTasks.ColumnCount - 1
                    If dgvTasks.Columns(i).Name.ToLower.Contains("itemnumber") Then
                        If dgvTasks.Columns(i).Name.ToLower.Contains(CurrentChain.ToLower) Then dgvTasks.Columns(i).Visible = True Else dgvTasks.Columns(i).Visible = False
                    End If
                Next
            End If

        End Set
    End Property


    ''' <summary>
    ''' This is untyped, so any assigned value is converted to String in the field. The order grid
    ''' copies it into the distributor cell after the Distributors dialog returns OK.
    ''' </summary>
    Public Property DistributorSelected()
        Get
            Return _distributorSelected
        End Get
        Set(ByVal aValue)
            _distributorSelected = aValue
        End Set
    End Property

    ''' <summary>
    ''' Bindings and DataSource are cleared first, because Items.Clear throws while a DataSource is
    ''' set.
    ''' </summary>
    Private Sub logout()
        dgvTasks.Columns.Clear()

        cbStores.DataBindings.Clear()
        cbStores.DataSource = Nothing
        cbManufacturers.DataBindings.Clear()
        cbManufacturers.DataSource = Nothing
        cbStores.Items.Clear()
        cbManufacturers.Items.Clear()
    End Sub

    Public Sub login(ByVal username As String, ByVal password As String)

    End Sub

    Public Property storesLoaded() As Boolean
        Get
            Return _storesLoaded
        End Get
        Set(ByVal aValue As Boolean)
            _storesLoaded = aValue
        End Set
    End Property

    Sub New()
        ' Dieser Aufruf ist für Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Functions.CreateHomeDirectory()
        Me.startOrReloadAvalonClient()
    End Sub

    ''' <summary>
    ''' This also runs after a successful sync to reload everything from disk. initStillOpen comes
    ''' first, because setting the combo DataSources raises SelectedIndexChanged, which writes
    ''' StillOpen. CurrentMode is set last, so the grid binds to the freshly read datasets.
    ''' </summary>
    Public Sub startOrReloadAvalonClient()

        initStillOpen()
        initDatasets()

        CurrentMode = Mode.Tasks
    End Sub

    ''' <summary>
    ''' Under Mono the grid builds its columns anew when its handle is created, so the column setup
    ''' of the mode that the constructor loaded is applied again here.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CurrentMode = CurrentMode
    End Sub

    Private Sub startLogin()
        LoginForm1.ShowDialog()
        login(LoginForm1.Username, LoginForm1.Password)
    End Sub
    ''' <summary>
    ''' These values are the keys of the StillOpen table; each one needs an entry in initStillOpen.
    ''' </summary>
    Enum Mode
        Tasks
        Orders
        Stock
        Payments
    End Enum
    'old junk
    Private Sub loadStoresOld()
        dsStores = New DataSet
        Try
            dsStores.ReadXml(Functions.GetHomeDirectory() & "/stores.xml")

            cbStores.DataSource = view
            cbStores.DisplayMember = view.Table.Columns(0).Caption
            
        Catch ex As Exception
            Logger.log(Logger.LogLevel.ErrorLog, "could not loadStores(): " & ex.ToString)
        End Try


    End Sub


    Dim _mode As Mode

    ''' <summary>
    ''' Every assignment reloads the grid, even for the same mode. The order grid relies on this to
    ''' show a row it added to the table.
    ''' </summary>
    Public Property CurrentMode() As Mode
        Get
            Return _mode
        End Get
        Set(ByVal aValue As Mode)
            ' _mode is stored before loadMode, so code reached from loadMode, such as the
            ' CurrentChain setter, already sees the new mode.
            _mode = aValue
            loadMode(aValue)
        End Set
    End Property
    'even more old junk
    Dim view As DataView
    Private Sub initDataGridView()
        ' Removes the previous mode's columns, so binding the next table regenerates only its own
        ' columns.
        dgvTasks.Columns.Clear() 'just essential
        dgvTasks.AllowUserToAddRows = False
        dgvTasks.ReadOnly = False
        dgvTasks.RowsDefaultCellStyle.BackColor = Color.FromArgb(213, 213, 213)

        dgvTasks.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(229, 229, 229)
        dgvTasks.ColumnHeadersDefaultCellStyle.Font = New Font(dgvTasks.Font, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Each call binds a new DataView without a filter; updateView at the end reapplies the
    ''' manufacturer and store filter. When a dataset has no table, nothing is bound and its column
    ''' setup is skipped.
    ''' </summary>
    Private Sub loadMode(ByVal aMode As Mode)

        initDataGridView()

        btnTasks.Font = New Font(btnTasks.Font, FontStyle.Regular)
        btnOrders.Font = New Font(btnOrders.Font, FontStyle.Regular)
        btnPayments.Font = New Font(btnPayments.Font, FontStyle.Regular)
        btnStock.Font = New Font(btnStock.Font, FontStyle.Regular)

        Select Case aMode
            Case Mode.Stock
                btnStock.Font = New Font(btnStock.Font, FontStyle.Bold)
                If dsStock.Tables.Count > 0 Then
                    _view = New DataView(dsStock.Tables(0))
                    dgvTasks.DataSource = _view
                    loadStock()
                End If
            Case Mode.Orders
                btnOrders.Font = New Font(btnOrders.Font, FontStyle.Bold)
                If dsOrders.Tables.Count > 0 Then
                    _view = New DataView(dsOrders.Tables(0))
                    dgvTasks.DataSource = _view
                    loadOrders()
                End If
            Case Mode.Payments
                btnPayments.Font = New Font(btnPayments.Font, FontStyle.Bold)
                If dsPayments.Tables.Count > 0 Then
                    _view = New DataView(dsPayments.Tables(0))
                    dgvTasks.DataSource = _view
                    loadPayments()
                End If
            Case Mode.Tasks
                btnTasks.Font = New Font(btnTasks.Font, FontStyle.Bold)
                If dsTasks.Tables.Count > 0 Then
                    _view = New DataView(dsTasks.Tables(0))
                    dgvTasks.DataSource = _view
                    loadTasks()
                End If
        End Select
        updateView()

    End Sub


    Private Sub loadDistributors()
        dsDistributors = New DataSet()
        Try
            dsDistributors.ReadXml(Functions.GetHomeDirectory() & "/distributors.xml")
        Catch ex As Exception
            Logger.log(Logger.LogLevel.ErrorLog, "could not readxml() distributors.xml: " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' On a read error the failure is logged and an empty DataSet without tables is returned.
    ''' Callers check Tables.Count before using it.
    ''' </summary>
    Private Function getDS(ByVal relativeFilename As String)
        Dim ds As DataSet = New DataSet()
        Try
            ds.ReadXml(Functions.GetHomeDirectory() & "/" & relativeFilename)
        Catch ex As Exception
            Logger.log(Logger.LogLevel.ErrorLog, "could not readxml() " & relativeFilename & " :" & ex.ToString)
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' If tasks.xml gave no table, the exception is swallowed and _view keeps its previous value.
    ''' </summary>
    Private Sub initView()
        Try
            _view = New DataView(dsTasks.Tables(0))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Manufacturers and stores load first, so the filter criteria exist when initView and
    ''' updateView filter the tasks view.
    ''' </summary>
    Private Sub initDatasets()
        Try
            loadManufacturers()
            loadStores()
            dsPayments = getDS("payments.xml")
            dsStock = getDS("stock.xml")
            dsOrders = getDS("orders.xml")
            dsTasks = getDS("tasks.xml")
            dsRound = getDS("round.xml")
            initView()
            updateView()
            loadDistributors()
        Catch ex As Exception
            Logger.log(Logger.LogLevel.ErrorLog, "could not initDatasets(): " & ex.ToString)
        End Try

    End Sub

    Private Sub loadManufacturers()
        Try
            dsManufacturers = New DataSet()
            dsManufacturers.ReadXml(Functions.GetHomeDirectory() & "/manufacturers.xml")

            Dim manudv As DataView
            manudv = New DataView(dsManufacturers.Tables(0))
            manudv.RowFilter = ""
            cbManufacturers.DataSource = manudv
            cbManufacturers.DisplayMember = "name"

            ' The first column of the first row must hold an integer id; it is converted to
            ' Integer by this assignment. An empty or non-numeric file throws here and is only
            ' written to the console.
            FilterCriteriaManufacturer = dsManufacturers.Tables(0).Rows(0)(0).ToString

        Catch ex As Exception
            Console.WriteLine("could not loadManufacturers(): " & ex.ToString)
        End Try

    End Sub

    Private Sub loadStores()
        Try
            dsStores = New DataSet
            dsStores.ReadXml(Functions.GetHomeDirectory() & "/stores.xml")

            Dim lsdv As DataView
            lsdv = New DataView(dsStores.Tables(0))
            lsdv.RowFilter = ""
            cbStores.DataSource = lsdv
            cbStores.DisplayMember = "Name"
            cbStores.Update()
            ' The first store's first column becomes the initial store filter, with the same
            ' conversion rule as for manufacturers.
            FilterCriteriaStore = dsStores.Tables(0).Rows(0)(0).ToString
            
        Catch ex As Exception
            Console.WriteLine("could not loadStores(): " & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Each column name must exist in payments.xml. The first missing one throws, which skips the
    ''' rest of this setup and logs the error. Only is_done stays editable. Price uses the current
    ''' culture, so 1234.5 shows as 1.234,50 under a German culture.
    ''' </summary>
    Private Sub loadPayments()
        Try
            dgvTasks.AllowUserToAddRows = False
            dgvTasks.AllowUserToDeleteRows = False

            dgvTasks.Columns("store").Visible = False
            dgvTasks.Columns("manufacturer").Visible = False

            dgvTasks.Columns("is_done").HeaderText = "erledigt"
            dgvTasks.Columns("manufacturer").HeaderText = "Hersteller"
            dgvTasks.Columns("store").HeaderText = "Markt"
            dgvTasks.Columns("date_from").HeaderText = "Datum von"
            dgvTasks.Columns("date_from").ReadOnly = True
            dgvTasks.Columns("date_until").HeaderText = "Datum bis"
            dgvTasks.Columns("date_until").ReadOnly = True
            dgvTasks.Columns("description").HeaderText = "Verwendung"
            dgvTasks.Columns("description").ReadOnly = True
            dgvTasks.Columns("price").HeaderText = "Summe"
            dgvTasks.Columns("price").ReadOnly = True
            dgvTasks.Columns("price").DefaultCellStyle.Format = "#,##0.00"
        Catch ex As Exception
            Logger.log(Logger.LogLevel.ErrorLog, "could not loadPayments(): " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The same missing-column rule applies to stock.xml. Only actual_price, stock, order_size and
    ''' comment_rep are editable.
    ''' </summary>
    Private Sub loadStock()
        Try
            dgvTasks.AllowUserToAddRows = False
            dgvTasks.AllowUserToDeleteRows = False

            dgvTasks.Columns("id").Visible = False

            dgvTasks.Columns("category").HeaderText = "Kategorie"
            dgvTasks.Columns("category").ReadOnly = True
            dgvTasks.Columns("category").DefaultCellStyle.Font = New Font(dgvTasks.Font, FontStyle.Bold)
            dgvTasks.Columns("category").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            
            dgvTasks.Columns("manufacturer").Visible = False
            dgvTasks.Columns("manufacturer").HeaderText = "Hersteller"
            dgvTasks.Columns("manufacturer").ReadOnly = True
            dgvTasks.Columns("store").Visible = False
            dgvTasks.Columns("store").HeaderText = "Markt"
            dgvTasks.Columns("store").ReadOnly = True

            dgvTasks.Columns("name").HeaderText = "Produktname"
            dgvTasks.Columns("name").ReadOnly = True
            
            dgvTasks.Columns("description").HeaderText = "Produktbeschreibung"
            dgvTasks.Columns("description").ReadOnly = True

            dgvTasks.Columns("itemnumber_msb").HeaderText = "MSB"
            dgvTasks.Columns("itemnumber_msb").ReadOnly = True
            dgvTasks.Columns("itemnumber_cos").HeaderText = "COS"
            dgvTasks.Columns("itemnumber_cos").ReadOnly = True

            dgvTasks.Columns("recommended_retail_price").HeaderText = "UVP"
            dgvTasks.Columns("recommended_retail_price").ReadOnly = True
            dgvTasks.Columns("recommended_retail_price").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            dgvTasks.Columns("actual_price").HeaderText = "VK"
            dgvTasks.Columns("actual_price").ReadOnly = False
            dgvTasks.Columns("actual_price").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            dgvTasks.Columns("stock").HeaderText = "Lagerstand"
            dgvTasks.Columns("stock").ReadOnly = False
            dgvTasks.Columns("stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvTasks.Columns("order_size").HeaderText = "Bestellmenge"
            dgvTasks.Columns("order_size").ReadOnly = False
            dgvTasks.Columns("order_size").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvTasks.Columns("comment_accountmanager").HeaderText = "AM Notiz"
            dgvTasks.Columns("comment_accountmanager").ReadOnly = True
            dgvTasks.Columns("comment_rep").HeaderText = "Rep Notiz"
            dgvTasks.Columns("comment_rep").ReadOnly = False
            dgvTasks.Columns("shouldbechecked").HeaderText = "Check"
            dgvTasks.Columns("shouldbechecked").ReadOnly = True
            ' Sorting by category puts the A, B and C rows in order; CellPainting colours these
            ' letters.
            dgvTasks.Sort(dgvTasks.Columns("category"), System.ComponentModel.ListSortDirection.Ascending)

            ' Runs after the columns exist, so the CurrentChain setter can hide the itemnumber
            ' columns for the current store's chain.
            loadCurrentChain()
        Catch ex As Exception
            Logger.log(Logger.LogLevel.ErrorLog, "could not loadStock(): " & ex.ToString)
        End Try

    End Sub

    Private Sub loadTasks()
        Try
            dgvTasks.AllowUserToAddRows = False
            dgvTasks.AllowUserToDeleteRows = False

            dgvTasks.Columns("id").Visible = False

            dgvTasks.Columns("is_done").HeaderText = "erledigt"
            dgvTasks.Columns("is_done").ReadOnly = False
            dgvTasks.Columns("manufacturer").Visible = False
            dgvTasks.Columns("manufacturer").HeaderText = "Hersteller"
            dgvTasks.Columns("manufacturer").ReadOnly = True
            dgvTasks.Columns("store").Visible = False
            dgvTasks.Columns("store").HeaderText = "Markt"
            dgvTasks.Columns("store").ReadOnly = True

            dgvTasks.Columns("headline").HeaderText = "Auftrag"
            dgvTasks.Columns("headline").ReadOnly = True
            dgvTasks.Columns("description").HeaderText = "Beschreibung"
            dgvTasks.Columns("description").ReadOnly = True
            dgvTasks.Columns("comment_rep").HeaderText = "Rep Notiz"
            dgvTasks.Columns("comment_rep").ReadOnly = False
        Catch ex As Exception
            Logger.log(Logger.LogLevel.ErrorLog, "could not loadTasks(): " & ex.ToString)
        End Try

    End Sub
    Private Sub loadOrders()
        Try
            ' Orders is the only mode where the user can add and delete grid rows. Distributor
            ' stays read-only and is set through the Distributors dialog in CellClick.
            dgvTasks.AllowUserToAddRows = True
            dgvTasks.AllowUserToDeleteRows = True

            dgvTasks.Columns("manufacturer").Visible = False
            dgvTasks.Columns("manufacturer").HeaderText = "Hersteller"
            dgvTasks.Columns("store").Visible = False
            dgvTasks.Columns("store").HeaderText = "Markt"

            dgvTasks.Columns("date_ordered").HeaderText = "Bestelldatum"
            dgvTasks.Columns("ordernumber").HeaderText = "Bestellnummer"
            dgvTasks.Columns("distributor").HeaderText = "Distrubutor"
            dgvTasks.Columns("distributor").ReadOnly = True
            dgvTasks.Columns("amount").HeaderText = "Bestellsumme"
            dgvTasks.Columns("description").HeaderText = "Rep Notiz"

        Catch ex As Exception
            Logger.log(Logger.LogLevel.ErrorLog, "could not loadOrders(): " & ex.ToString)
        End Try

    End Sub

    Private Sub TableLayoutPanel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dsTasks.WriteXml(Functions.GetHomeDirectory() & "/tasks.xml", XmlWriteMode.WriteSchema)
    End Sub

    Private Sub btnTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTasks.Click
        CurrentMode = Mode.Tasks
    End Sub

    Private Sub btnOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrders.Click
        CurrentMode = Mode.Orders
    End Sub

    Private Sub btnStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStock.Click
        CurrentMode = Mode.Stock
    End Sub

    Private Sub btnPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayments.Click
        CurrentMode = Mode.Payments
    End Sub


    Private Sub dgvTasks_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.CellClick

        If CurrentMode = Mode.Orders Then

            updateDistributorInStatusBar()
            If e.ColumnIndex = dgvTasks.Columns("distributor").Index AndAlso e.RowIndex >= 0 Then
                If Distributors.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' With adding allowed, the last grid row is the empty new-row placeholder.
                    ' Choosing a distributor there builds a full table row in column order:
                    ' manufacturer and store from the combos, distributor from
                    ' DistributorSelected, today's date, and "" for every other column.
                    If e.RowIndex = dgvTasks.Rows.Count - 1 Then
                        Console.WriteLine("vorher: " & dsOrders.Tables(0).Rows.Count)
                        Dim newrow(dsOrders.Tables(0).Columns.Count - 1) As Object

                        Dim i As Integer = 0
                        For Each c As DataColumn In dsOrders.Tables(0).Columns
                            If c.Caption = "manufacturer" Then
                                newrow(i) = CType(cbManufacturers.SelectedValue, DataRowView)("id")
                            ElseIf c.Caption = "store" Then
                                newrow(i) = CType(cbStores.SelectedValue, DataRowView)("id")
                            ElseIf c.Caption = "distributor" Then
                                newrow(i) = DistributorSelected
                            ElseIf c.Caption = "date_ordered" Then
                                newrow(i) = getConsistentDateAsString()
                            Else
                                newrow(i) = ""
                            End If
                            i += 1
                        Next
                        dsOrders.Tables(0).Rows.Add(newrow)
                        Console.WriteLine("nachher: " & dsOrders.Tables(0).Rows.Count)
                        ' Rebinds the grid so the new table row appears under the current filter.
                        CurrentMode = Mode.Orders
                    Else
                        dgvTasks.Rows(e.RowIndex).Cells("distributor").Value = DistributorSelected
                        ' Commits the row, which Mono would otherwise roll back when the new row is entered.
                        dgvTasks.Rows(e.RowIndex).DataBoundItem.EndEdit()
                    End If

                    dgvTasks.Update()
                    updateDistributorInStatusBar()
                End If
            End If


        End If
    End Sub
    Private Sub dgvTasks_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.CellContentDoubleClick

    End Sub

    Private Sub dgvTasks_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.CellDoubleClick
        If dgvTasks.SelectedCells.Count > 0 Then
            ' Convert.ToString turns a null or DBNull cell into an empty string.
            Details.txtDetails.Text = Convert.ToString(dgvTasks.SelectedCells(0).Value)
            Details.ShowDialog()
        End If
    End Sub

    Dim _filterCriteriaManufacturer As Integer
    Dim _filterCriteriaStore As Integer

    ''' <summary>
    ''' 0 means no manufacturer chosen. Every assignment refilters the view through updateView.
    ''' </summary>
    Public Property FilterCriteriaManufacturer() As Integer
        Get
            Return _filterCriteriaManufacturer
        End Get
        Set(ByVal value As Integer)
            _filterCriteriaManufacturer = value
            updateView()
        End Set
    End Property

    Public Property FilterCriteriaStore() As Integer
        Get
            Return _filterCriteriaStore
        End Get
        Set(ByVal value As Integer)
            _filterCriteriaStore = value
            updateView()
        End Set
    End Property

    Private Sub updateView()

        ' The filter is applied only when both a manufacturer and a store id are above 0.
        ' Otherwise the view keeps its earlier filter.
        If Not _view Is Nothing AndAlso FilterCriteriaManufacturer > 0 AndAlso FilterCriteriaStore > 0 Then
            Dim rowfilterstring As String
            If FilterCriteriaManufacturer = 0 And FilterCriteriaStore = 0 Then
                rowfilterstring = ""
            Else
                ' Ids are quoted as strings, e.g. manufacturer ='3' and store='12'. DataView
                ' converts them to the column type when comparing.
                rowfilterstring = "manufacturer ='" & FilterCriteriaManufacturer & "' and store='" & FilterCriteriaStore & "'"
            End If
            Console.WriteLine("update view: " & rowfilterstring)
            _view.RowFilter = rowfilterstring
            updateStillOpen()

        End If
        ' The first row of round.xml is shown in the status bar, whatever the mode or filter.
        If Not dsRound Is Nothing Then
            If dsRound.Tables.Count > 0 Then
                If dsRound.Tables(0).Rows.Count > 0 Then
                    tsslRound.Text = dsRound.Tables(0).Rows(0)("description")
                End If
            End If
        End If
    End Sub


    Private Sub cbManufacturers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbManufacturers.SelectedIndexChanged
        If Not cbManufacturers Is Nothing Then
            If Not cbManufacturers.SelectedValue Is Nothing Then
                ' cbManufacturers has no ValueMember, so SelectedValue is the bound DataRowView,
                ' and its "id" becomes the filter.
                FilterCriteriaManufacturer = CType(cbManufacturers.SelectedValue, DataRowView)("id")
                updateStillOpen()
            End If
        End If
    End Sub

    Private Sub cbStores_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbStores.SelectedIndexChanged
        changeStore()
    End Sub

    Private Sub changeStore()
        If Not cbStores Is Nothing Then
            If Not cbStores.SelectedValue Is Nothing Then

                FilterCriteriaStore = CType(cbStores.SelectedValue, DataRowView)("id")
            End If
        End If
        ' Runs even without a selected store, so the chain columns follow whatever text the combo
        ' shows.
        loadCurrentChain()
        updateStillOpen()
    End Sub

    ''' <summary>
    ''' Stores are matched by display text against the "name" column. When names repeat, the last
    ''' matching row sets the chain. Without a stores table, the loop throws.
    ''' </summary>
    Private Sub loadCurrentChain()
        For i = 0 To dsStores.Tables(0).Rows.Count - 1
            If dsStores.Tables(0).Rows(i).Item("name") = cbStores.Text Then
                CurrentChain = dsStores.Tables(0).Rows(i).Item("chain")
            End If

        Next
    End Sub
   
    Private Sub AboutToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem3.Click
        AboutBox1.Show()
    End Sub

    Private Sub OptionsToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem3.Click
        Options.Show()
    End Sub

    Private Sub ExitToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem3.Click
        exitGracefully = True
    End Sub

    Dim _exitGracefully As Boolean = False
    ''' <summary>
    ''' The assigned value is ignored, and every assignment acts at once. Once True is stored, the
    ''' exit is under way, and a later assignment, from closing or disposing the form, does nothing:
    ''' under Mono, Application.Exit called again from there would start over without end.
    ''' Otherwise the user is asked to save: Yes saves and exits, No exits without saving, and
    ''' Cancel leaves the flag False.
    ''' </summary>
    Public Property exitGracefully() As Boolean
        Get
            Return _exitGracefully
        End Get
        Set(ByVal aValue As Boolean)
            Functions.printStackTrace()
            If _exitGracefully Then
                ' The exit is under way.
            Else
                Dim dr As DialogResult = MessageBox.Show("Vor dem beenden speichern?", "Speichern?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case dr
                    Case Windows.Forms.DialogResult.Yes
                        saveXMLsToDisk(False)
                        _exitGracefully = True
                        Application.Exit()
                    Case Windows.Forms.DialogResult.Cancel

                        _exitGracefully = False
                    Case Windows.Forms.DialogResult.No
                        _exitGracefully = True
                        Application.Exit()


                End Select

            End If
        End Set
    End Property

    Private Sub SynchronisierenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SynchronisierenToolStripMenuItem1.Click

        startSynchronize()
    End Sub

    Private Sub saveXMLsToDisk(ByVal checkStillOpen As Boolean)
        ' Moving focus off the grid ends any cell edit in progress, so the typed value reaches the
        ' DataTable before it is written.
        btnSaveAll.Focus()
        saveXMLToDisk(Mode.Tasks, checkStillOpen)
        saveXMLToDisk(Mode.Orders, checkStillOpen)
        saveXMLToDisk(Mode.Payments, checkStillOpen)
        saveXMLToDisk(Mode.Stock, checkStillOpen)
    End Sub

    '' get saved, only for current mode
    Private Sub saveXMLToDisk(ByVal aMode As Mode, ByVal checkStillOpen As Boolean)
        ' Files are written only when the home directory exists or can be created. WriteSchema
        ' stores column types, so ReadXml restores them on the next start.
        If Functions.createDirectoryAndCheckIfCreated(Functions.GetHomeDirectory()) Then
            If aMode = Mode.Tasks Then dsTasks.WriteXml(Functions.GetHomeDirectory() & "/tasks.xml", XmlWriteMode.WriteSchema)
            If aMode = Mode.Orders Then dsOrders.WriteXml(Functions.GetHomeDirectory() & "/orders.xml", XmlWriteMode.WriteSchema)
            If aMode = Mode.Payments Then dsPayments.WriteXml(Functions.GetHomeDirectory() & "/payments.xml", XmlWriteMode.WriteSchema)
            If aMode = Mode.Stock Then
                dsStock.WriteXml(Functions.GetHomeDirectory() & "/stock.xml", XmlWriteMode.WriteSchema)
            End If
            ' Runs after each single file, so saving all four modes recomputes the flags four
            ' times.
            updateStillOpen()
        End If
    End Sub

    Private Sub tmpdump()

    End Sub

    ''' <summary>
    ''' Mono raises no RowValidated, so this runs on CellEndEdit. It reports the column of the edited
    ''' cell, so only that one column of the row is normalized.
    ''' </summary>
    Private Sub dgvTasks_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.CellEndEdit
        tmpdump()

        If dgvTasks.Columns(e.ColumnIndex).DataPropertyName = "actual_price" Then
            Dim row As DataGridViewRow = dgvTasks.Rows(e.RowIndex)

            Try
                ' The price is parsed and rewritten with two decimals in the current culture, so a
                ' later edit reads it back the same; under de-DE 4,5 becomes "4,50". Unparseable
                ' text is cleared to "", which isStockStillOpen then counts as open.
                Dim p As Double = Double.Parse(row.Cells(e.ColumnIndex).Value)
                row.Cells(e.ColumnIndex).Value = p.ToString("F")
            Catch ex As Exception
                row.Cells(e.ColumnIndex).Value = ""
            End Try

        End If

        If dgvTasks.Columns(e.ColumnIndex).DataPropertyName = "stock" Then
            Dim row As DataGridViewRow = dgvTasks.Rows(e.RowIndex)

            Try
                ' Whole numbers only: " 07 " becomes "7", while "2.5" or letters become "".
                Dim p As Integer = Integer.Parse(row.Cells(e.ColumnIndex).Value)
                row.Cells(e.ColumnIndex).Value = p.ToString
            Catch ex As Exception
                row.Cells(e.ColumnIndex).Value = ""
            End Try

        End If


        If dgvTasks.Columns(e.ColumnIndex).DataPropertyName = "order_size" Then
            Dim row As DataGridViewRow = dgvTasks.Rows(e.RowIndex)

            Try
                Dim p As Integer = Integer.Parse(row.Cells(e.ColumnIndex).Value)
                row.Cells(e.ColumnIndex).Value = p.ToString
            Catch ex As Exception
                row.Cells(e.ColumnIndex).Value = ""
            End Try

        End If
    End Sub


    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        saveXMLToDisk(CurrentMode, True)
    End Sub

    Private Sub SaveToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem2.Click
        saveAll()
    End Sub

    Private Sub saveAll()
        saveXMLsToDisk(True)
    End Sub

    Private Sub btnSaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAll.Click
        saveAll()
    End Sub

    ''' <summary>
    ''' Uses the current culture's short date pattern, so the stored text depends on the machine's
    ''' regional settings.
    ''' </summary>
    Private Function getConsistentDateAsString() As String
        Return Date.Now.ToString("d")
    End Function

    ''' <summary>
    ''' e.Row is the fresh placeholder row, and the row the user just typed into sits one above it.
    ''' Filling in store and manufacturer keeps that row inside the active RowFilter, so it stays
    ''' visible.
    ''' </summary>
    Private Sub dgvTasks_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvTasks.UserAddedRow
        ' Mono raises this as soon as the new row is entered, also while the row above is an old one.
        Dim added = TryCast(dgvTasks.Rows(e.Row.Index - 1).DataBoundItem, DataRowView)
        If added Is Nothing OrElse Not added.IsNew Then Exit Sub
        dgvTasks.Rows(e.Row.Index - 1).Cells("store").Value = cbStores.Items(cbStores.SelectedIndex).row.item("id")
        dgvTasks.Rows(e.Row.Index - 1).Cells("manufacturer").Value = cbManufacturers.Items(cbManufacturers.SelectedIndex).row.item("id")
        If CurrentMode = Mode.Orders Then
            dgvTasks.Rows(e.Row.Index - 1).Cells("date_ordered").Value = getConsistentDateAsString()
        End If
    End Sub

    Private Sub dgvTasks_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvTasks.CellPainting
        If CurrentMode = Mode.Stock Then


            If e.ColumnIndex = dgvTasks.Columns("category").Index Then
                ' Category letters A, B and C are drawn red, green and blue; other values keep the
                ' default colour.
                If e.Value = "A" Then
                    e.CellStyle.ForeColor = Color.Red
                ElseIf e.Value = "B" Then
                    e.CellStyle.ForeColor = Color.Green
                ElseIf e.Value = "C" Then
                    e.CellStyle.ForeColor = Color.Blue
                End If
            End If

            If e.ColumnIndex = dgvTasks.Columns("shouldbechecked").Index Then
                If e.Value = "y" Then
                    e.CellStyle.Font = New Font(dgvTasks.Font, FontStyle.Bold)
                ElseIf e.Value = "n" Then
                    ' An "n" is drawn in the background colour, so only rows that should be
                    ' checked show a visible mark.
                    e.CellStyle.ForeColor = e.CellStyle.BackColor
                End If
            End If
            If e.ColumnIndex = dgvTasks.Columns("actual_price").Index Then
                If e.RowIndex >= 0 Then

                    Try
                        ' VK is parsed with the current culture and UVP with the invariant
                        ' culture. A VK above the UVP turns red. If either value fails to parse,
                        ' the cell turns green. The RowIndex check above skips the header row.
                        If Double.Parse(e.Value) > Double.Parse(dgvTasks.Item(dgvTasks.Columns("recommended_retail_price").Index, e.RowIndex).Value, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.InvariantCulture) Then
                            e.CellStyle.ForeColor = Color.Red
                        End If
                    Catch ex As Exception
                        e.CellStyle.ForeColor = Color.Green
                    End Try

                End If
            End If
        End If

    End Sub

    Private Sub dgvTasks_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvTasks.RowsAdded

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim files(2) As String
        files(0) = "C:/tmp/asdf.txt"
        files(1) = "C:/tmp/asdf2.txt"

        Functions.tarFiles(files, "C:/tmp/out.tar")
        Functions.compressFileGZIP("C:/tmp/out.tar", "C:/tmp/out.tar.gz")
    End Sub


    'to distributor in orders in status bar
    Private Sub updateDistributorInStatusBar()

        If CurrentMode = Mode.Orders Then
            If dgvTasks.SelectedCells.Count > 0 Then
                Dim rowselected As Integer = dgvTasks.SelectedCells(0).RowIndex
                Dim distributorid As String
                Try
                    distributorid = dgvTasks.Rows(rowselected).Cells("distributor").Value
                    tsslDistributor.Text = ""
                    Dim row As DataRow
                    For Each row In dsDistributors.Tables(0).Rows
                        If row("id") = distributorid Then
                            tsslDistributor.Text = "Distributor: " & row("name")
                            Exit For
                        End If
                    Next

                Catch ex As Exception
                End Try
            End If
        End If
       
    End Sub

    Private Sub dgvTasks_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTasks.SelectionChanged
        updateDistributorInStatusBar()
    End Sub

    'sync gui
    Private Sub startSynchronize()
        Synchronize.Show()
        Synchronize.Update()
        Synchronize.afterFormLoaded()

        AddHandler Synchronize.SyncCompleted, AddressOf onSyncCompleted
    End Sub

    'sync gui
    Private Sub onSyncCompleted(ByVal sender As Object, ByVal e As SynchronizeEventArgs)
        If e.syncStatus = SynchronizeEventArgs.syncStati.successful Then
            ' BeginInvoke queues the reload on the form's own thread, so it runs after this
            ' handler returns, whatever thread raised SyncCompleted.
            Me.BeginInvoke(New MethodInvoker(AddressOf startOrReloadAvalonClient))
        End If
    End Sub

    Private Sub dgvTasks_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.CellContentClick

    End Sub

End Class
