Imports System.IO

''' <summary>
''' The jobs of the main window, each through Main as My.Forms makes it.
''' </summary>
Public Class MainTests

    ''' <summary>
    ''' The grids are bound to a DataView, as this cast assumes; its Table holds every row, also
    ''' those the current filter hides, which the tests need to find added orders.
    ''' </summary>
    Private Shared Function Table(m As Main) As DataTable
        Return CType(m.dgvTasks.DataSource, DataView).Table
    End Function

    <Fact>
    Public Sub StartShowsTheFirstPairAndTheRound()
        WriteRound()
        Dim m = OpenMain()
        Assert.Equal(2, m.cbManufacturers.Items.Count)
        Assert.Equal(2, m.cbStores.Items.Count)
        Assert.Equal(2, m.dgvTasks.Rows.Count)
        Assert.Equal("Regal auffüllen", m.dgvTasks.Rows(0).Cells("headline").Value)
        Assert.Equal("Runde Dezember", m.tsslRound.Text)
    End Sub

    <Fact>
    Public Sub StartWithAnEmptyHomeOpensEmpty()
        NewHome()
        ' Built with New on a home without XML files, Main must start without failing, with empty
        ' lists and in task mode.
        Dim m As New Main()
        Assert.Equal(0, m.cbManufacturers.Items.Count)
        Assert.Equal(0, m.dgvTasks.Rows.Count)
        Assert.Equal(Main.Mode.Tasks, m.CurrentMode)
    End Sub

    <Fact>
    Public Sub ChoosingAManufacturerFiltersTheGridAndMarksTheModes()
        WriteRound()
        Dim m = OpenMain()
        ' For manufacturer 1 in store 1 the sample has an undone task, an unpaid payment, an order
        ' without distributor and stock with empty fields, while everything of manufacturer 2
        ' there is done or filled, so every mode mark goes from on to off.
        Assert.True(m(Main.Mode.Tasks) And m(Main.Mode.Orders) And m(Main.Mode.Stock) And m(Main.Mode.Payments))
        m.cbManufacturers.SelectedIndex = 1
        ' Only task 3 is left for manufacturer 2 in store 1, and none for it in store 2.
        Assert.Equal(1, m.dgvTasks.Rows.Count)
        Assert.Equal("Aufsteller", m.dgvTasks.Rows(0).Cells("headline").Value)
        Assert.False(m(Main.Mode.Tasks) Or m(Main.Mode.Orders) Or m(Main.Mode.Stock) Or m(Main.Mode.Payments))
        Assert.Equal("im Markt Nord für Beta AG", m.toolstripDescriptionTasks.Text)
        m.cbStores.SelectedIndex = 1
        Assert.Equal(0, m.dgvTasks.Rows.Count)
        ' The stock mode's label follows the new pair too, although the grid is still in task
        ' mode.
        Assert.Equal("im Markt Süd für Beta AG", m.toolstripDescriptionStock.Text)
    End Sub

    <Fact>
    Public Sub ModeButtonsShowTheirGrid()
        WriteRound()
        Dim m = OpenMain()
        ' Each mode button rebinds the grid to its table and sets its headers, hidden columns and
        ' read-only columns.
        m.btnOrders.PerformClick()
        Assert.Equal("order", Table(m).TableName)
        Assert.Equal("Bestellnummer", m.dgvTasks.Columns("ordernumber").HeaderText)
        Assert.False(m.dgvTasks.Columns("manufacturer").Visible)
        Assert.True(m.dgvTasks.Columns("distributor").ReadOnly)
        m.btnPayments.PerformClick()
        Assert.Equal("Summe", m.dgvTasks.Columns("price").HeaderText)
        Assert.True(m.dgvTasks.Columns("price").ReadOnly)
        Assert.False(m.dgvTasks.Columns("is_done").ReadOnly)
        m.btnStock.PerformClick()
        Assert.Equal("VK", m.dgvTasks.Columns("actual_price").HeaderText)
        Assert.True(m.dgvTasks.Columns("itemnumber_cos").Visible)
        Assert.False(m.dgvTasks.Columns("itemnumber_msb").Visible)
        ' Store 1 belongs to the chain cos and store 2 to msb, so switching the store swaps which
        ' item-number column is visible.
        m.cbStores.SelectedIndex = 1
        Assert.True(m.dgvTasks.Columns("itemnumber_msb").Visible)
        Assert.False(m.dgvTasks.Columns("itemnumber_cos").Visible)
        m.btnTasks.PerformClick()
        Assert.Equal("Auftrag", m.dgvTasks.Columns("headline").HeaderText)
        Assert.False(m.dgvTasks.Columns("id").Visible)
    End Sub

    ''' <summary>
    ''' Under the invariant culture of NewHome, a price is kept with two decimals, a count as a
    ''' whole number without spaces or leading zeros, and anything that does not parse as such, a
    ''' count with a fraction included, is cleared.
    ''' </summary>
    <Theory>
    <InlineData("actual_price", "4.5", "4.50")>
    <InlineData("actual_price", "vier", "")>
    <InlineData("stock", " 07 ", "7")>
    <InlineData("stock", "2.5", "")>
    <InlineData("order_size", "x", "")>
    Public Sub StockCellIsNormalisedWhenItIsLeft(column As String, typed As String, kept As String)
        WriteRound()
        Dim m = OpenMain()
        m.btnStock.PerformClick()
        m.dgvTasks.CurrentCell = m.dgvTasks.Rows(0).Cells(column)
        m.dgvTasks.BeginEdit(True)
        ' The text goes into the editing control that BeginEdit opened, and moving CurrentCell to
        ' another row commits it, as a user leaving the cell would.
        m.dgvTasks.EditingControl.Text = typed
        m.dgvTasks.CurrentCell = m.dgvTasks.Rows(1).Cells(column)
        Assert.Equal(kept, m.dgvTasks.Rows(0).Cells(column).Value)
        ' Edited again without a change, the cell keeps its value.
        m.dgvTasks.CurrentCell = m.dgvTasks.Rows(0).Cells(column)
        m.dgvTasks.BeginEdit(True)
        m.dgvTasks.CurrentCell = m.dgvTasks.Rows(1).Cells(column)
        Assert.Equal(kept, m.dgvTasks.Rows(0).Cells(column).Value)
    End Sub

    <Fact>
    Public Sub StockCategoriesAndAVkAboveTheUvpAreColoured()
        WriteRound()
        Dim m = OpenMain()
        m.btnStock.PerformClick()
        Dim price = m.dgvTasks.Columns("actual_price").Index
        Dim category = m.dgvTasks.Columns("category").Index
        ' Row 1 is item B, whose UVP is 4.99, so a VK of 9 lies above it.
        m.dgvTasks.Rows(1).Cells(price).Value = "9"
        Dim colours As New Dictionary(Of String, Color)
        ' Colours are only known when cells paint, so the handler records the fore colour of each
        ' price and category cell, and DrawToBitmap forces one paint pass.
        AddHandler m.dgvTasks.CellPainting, Sub(s, e)
                                                If e.RowIndex >= 0 AndAlso (e.ColumnIndex = price OrElse e.ColumnIndex = category) Then
                                                    colours(e.ColumnIndex & "/" & e.RowIndex) = e.CellStyle.ForeColor
                                                End If
                                            End Sub
        m.dgvTasks.DrawToBitmap(New Bitmap(m.dgvTasks.Width, m.dgvTasks.Height), New Rectangle(0, 0, m.dgvTasks.Width, m.dgvTasks.Height))
        ' Sorted by category: A is row 0 with a VK of 1 under its UVP of 1.99, B is row 1.
        Assert.Equal(Color.Red, colours(category & "/0"))
        Assert.Equal(Color.Green, colours(category & "/1"))
        Assert.Equal(m.dgvTasks.DefaultCellStyle.ForeColor, colours(price & "/0"))
        Assert.Equal(Color.Red, colours(price & "/1"))
    End Sub

    ''' <summary>
    ''' Clicks the distributor cell of a row through the grid's own raiser; once Distributors is
    ''' visible, selects the entry at index and confirms it, and entries follow distributors.xml, so
    ''' index 1 is id 2.
    ''' </summary>
    Private Shared Sub ChooseDistributor(m As Main, row As Integer, index As Integer)
        WhenOpen("Distributors", Sub(f)
                                     CType(f.Controls("lbDistributors"), ListBox).SelectedIndex = index
                                     CType(f.Controls("OK_Button"), Button).PerformClick()
                                 End Sub,
                 Sub() Raise(m.dgvTasks, "OnCellClick", New DataGridViewCellEventArgs(m.dgvTasks.Columns("distributor").Index, row)))
    End Sub

    <Fact>
    Public Sub ChosenDistributorLandsInTheOrderAndTheStatusBar()
        WriteRound()
        Dim m = OpenMain()
        m.btnOrders.PerformClick()
        ChooseDistributor(m, 0, 1)
        ' The chosen id, not its name, goes into the cell, while the status bar shows the name.
        Assert.Equal("2", m.dgvTasks.Rows(0).Cells("distributor").Value)
        Assert.Equal("Distributor: Distribution Schulz", m.tsslDistributor.Text)
        ' The last row is the grid's row for new entries, so choosing there adds an order with the
        ' current pair, the chosen id and today's short date.
        ChooseDistributor(m, m.dgvTasks.Rows.Count - 1, 0)
        Dim added = Table(m).Rows(Table(m).Rows.Count - 1)
        Assert.Equal({"1", "1", "1", Date.Now.ToString("d")}, {added("manufacturer"), added("store"), added("distributor"), added("date_ordered")})
        ' These are order B-1, the added order and the row for new entries.
        Assert.Equal(3, m.dgvTasks.Rows.Count)
        ' A click on the column header, which Windows Forms raises with row -1 and Mono not at all,
        ' opens no choice and changes no order.
        Dim header As New DataGridViewCellEventArgs(m.dgvTasks.Columns("distributor").Index, -1)
        ' Should the dialog open, OK confirms it at once; the unchanged count and cell show that
        ' nothing was chosen.
        WhenOpen("Distributors", Sub(f) CType(f.Controls("OK_Button"), Button).PerformClick(),
                 Sub() GetType(Main).GetMethod("dgvTasks_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m, {m.dgvTasks, header}))
        Assert.Equal(3, m.dgvTasks.Rows.Count)
        Assert.Equal("2", m.dgvTasks.Rows(0).Cells("distributor").Value)
    End Sub

    <Fact>
    Public Sub NewOrderRowGetsStoreManufacturerAndDate()
        WriteRound()
        Dim m = OpenMain()
        m.btnOrders.PerformClick()
        ' Typing into the row for new entries and then moving to another row commits a new order.
        m.dgvTasks.CurrentCell = m.dgvTasks.Rows(m.dgvTasks.NewRowIndex).Cells("ordernumber")
        m.dgvTasks.BeginEdit(True)
        m.dgvTasks.EditingControl.Text = "B-3"
        m.dgvTasks.CurrentCell = m.dgvTasks.Rows(0).Cells("ordernumber")
        ' The existing order keeps its sample date, so the current date is set only on the added
        ' row.
        Assert.Equal("01.12.2026", m.dgvTasks.Rows(0).Cells("date_ordered").Value)
        ' The added order is picked out of the full table by today's short date.
        Dim added = Table(m).Select("date_ordered = '" & Date.Now.ToString("d") & "'")
        Assert.NotEmpty(added)
        Assert.Equal({"1", "1"}, {added(0)("manufacturer"), added(0)("store")})
    End Sub

    <Fact>
    Public Sub DoubleClickShowsTheCellInDetails()
        WriteRound()
        Dim m = OpenMain()
        m.dgvTasks.CurrentCell = m.dgvTasks.Rows(0).Cells("description")
        Dim shown As String = Nothing
        ' The answer reads the text box and closes Details, so the modal dialog ends and the raise
        ' returns.
        WhenOpen("Details", Sub(f)
                                shown = f.Controls("txtDetails").Text
                                f.Close()
                            End Sub,
                 Sub() Raise(m.dgvTasks, "OnCellDoubleClick", New DataGridViewCellEventArgs(m.dgvTasks.Columns("description").Index, 0)))
        Assert.Equal("Regal mit Alpha auffüllen", shown)
    End Sub

    <Fact>
    Public Sub SavedEditsAreThereAfterARestart()
        Dim home = WriteRound()
        Dim m = OpenMain()
        m.dgvTasks.Rows(0).Cells("comment_rep").Value = "gemacht"
        ' ToolStripMenuItem1 saves the tasks, and the xs:schema check shows the file is written
        ' with its schema.
        m.ToolStripMenuItem1.PerformClick()
        Assert.Contains("<xs:schema", File.ReadAllText(Path.Combine(home, "tasks.xml")))
        m.btnOrders.PerformClick()
        m.dgvTasks.Rows(0).Cells("ordernumber").Value = "B-9"
        ' btnSaveAll also writes the order edit made after the tasks were saved.
        m.btnSaveAll.PerformClick()
        ' A second Main loads from the files, so both edits must have reached disk.
        Dim restarted As New Main()
        Assert.Equal("gemacht", restarted.dgvTasks.Rows(0).Cells("comment_rep").Value)
        restarted.CurrentMode = Main.Mode.Orders
        Assert.Equal("B-9", restarted.dgvTasks.Rows(0).Cells("ordernumber").Value)
    End Sub

    <Fact>
    Public Sub ExitAsksToSave()
        Dim home = WriteRound()
        Dim m = OpenMain()
        m.dgvTasks.Rows(0).Cells("comment_rep").Value = "gemacht"
        ' AnswerMessageBox answers the question while the menu click waits on it, and returns the
        ' question's text.
        Dim text = AnswerMessageBox(DialogResult.Cancel, Sub() m.ExitToolStripMenuItem3.PerformClick())
        Assert.Equal("Vor dem beenden speichern?", text)
        Assert.False(m.exitGracefully)
        Assert.True(m.Visible)
        ' No closes and disposes the window without writing the edit.
        AnswerMessageBox(DialogResult.No, Sub() m.ExitToolStripMenuItem3.PerformClick())
        Assert.True(m.IsDisposed)
        Assert.DoesNotContain("gemacht", File.ReadAllText(Path.Combine(home, "tasks.xml")))
        ' My.Forms makes a new Main because the former one is disposed.
        m = OpenMain()
        m.dgvTasks.Rows(0).Cells("comment_rep").Value = "gemacht"
        ' Yes saves the edit before the window closes.
        AnswerMessageBox(DialogResult.Yes, Sub() m.ExitToolStripMenuItem3.PerformClick())
        Assert.True(m.IsDisposed)
        Assert.Contains("gemacht", File.ReadAllText(Path.Combine(home, "tasks.xml")))
    End Sub

    <Fact>
    Public Sub ClosingTheWindowAsksAndCancelKeepsItOpen()
        WriteRound()
        Dim m = OpenMain()
        ' Closing the window directly asks the same question, and Cancel stops the close.
        AnswerMessageBox(DialogResult.Cancel, Sub() m.Close())
        Assert.True(m.Visible)
        AnswerMessageBox(DialogResult.No, Sub() m.Close())
        Assert.True(m.IsDisposed)
    End Sub

    <Fact>
    Public Sub OptionsStoreTheAccount()
        WriteRound()
        Dim m = OpenMain()
        ' The menu shows Options without blocking, so the test can fill it while it is open.
        m.OptionsToolStripMenuItem3.PerformClick()
        My.Forms.Options.tbftpuser.Text = "rep1"
        My.Forms.Options.tbftppassw.Text = "geheim"
        My.Forms.Options.OK_Button.PerformClick()
        ' Reload reads the saved settings back, so the values must have been saved, not only set.
        My.Settings.Reload()
        Assert.Equal({"rep1", "geheim"}, {My.Settings.Username, My.Settings.Passwort})
        m.OptionsToolStripMenuItem3.PerformClick()
        Assert.Equal("rep1", My.Forms.Options.tbftpuser.Text)
        My.Forms.Options.tbftpuser.Text = "anders"
        ' Cancel only closes, so the changed text never reaches the settings.
        My.Forms.Options.Cancel_Button.PerformClick()
        Assert.Equal("rep1", My.Settings.Username)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        WriteRound()
        Dim m = OpenMain()
        m.AboutToolStripMenuItem3.PerformClick()
        Assert.Equal("Avalon", My.Forms.AboutBox1.lblProductName.Text)
        Assert.StartsWith("Version 1.0", My.Forms.AboutBox1.lblVersion.Text)
        My.Forms.AboutBox1.OKButton.PerformClick()
        ' OK closes the form, so it is no longer visible.
        Assert.False(My.Forms.AboutBox1.Visible)
    End Sub
End Class
