Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Writes a home folder of sample XML files, opens the main window on it as the program does,
''' and answers the dialogs that the program opens.
''' </summary>
Public Module Sample

    ''' <summary>
    ''' Points the application-data folder at a new temporary folder and returns the home folder in it.
    ''' </summary>
    Public Function NewHome() As String
        Dim root = Path.Combine(Path.GetTempPath(), "avalon-tests", Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", root)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", root)
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Functions.CreateHomeDirectory()
        Return Functions.GetHomeDirectory()
    End Function

    ''' <summary>
    ''' Writes one table with its schema; a column "name:Boolean" or "name:Decimal" is typed.
    ''' </summary>
    Public Sub WriteTable(file As String, table As String, columns As String, ParamArray rows()() As Object)
        Dim ds As New DataSet()
        Dim t = ds.Tables.Add(table)
        For Each c In columns.Split(","c)
            Dim p = c.Split(":"c)
            t.Columns.Add(p(0), If(p.Length > 1, Type.GetType("System." & p(1)), GetType(String)))
        Next
        For Each r In rows
            t.Rows.Add(r)
        Next
        ds.WriteXml(Path.Combine(Functions.GetHomeDirectory(), file), XmlWriteMode.WriteSchema)
    End Sub

    Public Const StockColumns As String = "id,category,manufacturer,store,name,description,itemnumber_msb,itemnumber_cos,recommended_retail_price,actual_price,stock,order_size,comment_accountmanager,comment_rep,shouldbechecked"

    ''' <summary>
    ''' A round of two manufacturers and two stores; manufacturer 1 in store 1 has open tasks, orders,
    ''' stock and payments.
    ''' </summary>
    Public Function WriteRound() As String
        Dim home = NewHome()
        WriteTable("round.xml", "round", "round_id,description", {"7", "Runde Dezember"})
        WriteTable("manufacturers.xml", "manufacturer", "id,name", {"1", "Alpha GmbH"}, {"2", "Beta AG"})
        WriteTable("stores.xml", "store", "id,name,chain", {"1", "Markt Nord", "cos"}, {"2", "Markt Süd", "msb"})
        WriteTable("distributors.xml", "distributor", "id,name", {"1", "Großhandel Meier"}, {"2", "Distribution Schulz"})
        WriteTable("tasks.xml", "task", "id,is_done:Boolean,manufacturer,store,headline,description,comment_rep",
                   {"1", False, "1", "1", "Regal auffüllen", "Regal mit Alpha auffüllen", ""},
                   {"2", True, "1", "1", "Preise prüfen", "Preisschilder prüfen", ""},
                   {"3", True, "2", "1", "Aufsteller", "Aufsteller aufbauen", ""})
        WriteTable("orders.xml", "order", "manufacturer,store,date_ordered,ordernumber,distributor,amount,description",
                   {"1", "1", "01.12.2026", "B-1", "", "120,00", "Erstbestellung"},
                   {"2", "1", "02.12.2026", "B-2", "2", "80,00", ""})
        WriteTable("payments.xml", "payment", "is_done:Boolean,manufacturer,store,date_from,date_until,description,price:Decimal",
                   {False, "1", "1", "01.12.2026", "31.12.2026", "Regalmiete", 150D},
                   {True, "2", "1", "01.11.2026", "30.11.2026", "Aufsteller", 75.5D})
        WriteTable("stock.xml", "stock", StockColumns,
                   {"1", "B", "1", "1", "Alpha Creme", "50 ml", "M-100", "C-100", "4.99", "", "", "", "", "", "y"},
                   {"2", "A", "1", "1", "Alpha Seife", "100 g", "M-101", "C-101", "1.99", "1", "5", "0", "", "", "y"},
                   {"3", "C", "2", "1", "Beta Öl", "30 ml", "M-200", "C-200", "7.49", "7", "2", "1", "", "", "y"})
        Return home
    End Function

    ''' <summary>
    ''' The main window of this thread, as My.Forms makes it, shown and loaded anew from the home folder.
    ''' </summary>
    Public Function OpenMain() As Main
        Dim m = My.Forms.Main
        m.Show()
        m.startOrReloadAvalonClient()
        Application.DoEvents()
        Return m
    End Function

    ''' <summary>
    ''' Runs answer on the first form of type T (by name) that opens while action runs.
    ''' </summary>
    Public Sub WhenOpen(typeName As String, answer As Action(Of Form), action As Action)
        Dim timer As New Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       If f.GetType().Name = typeName AndAlso f.Visible Then
                                           timer.Stop()
                                           answer(f)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
            ' Takes the quit message that an Application.Exit of the action leaves behind.
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Answers the message box that action shows with result and returns its text.
    ''' </summary>
    Public Function AnswerMessageBox(result As DialogResult, action As Action) As String
        Dim text As String = Nothing
        WhenOpen("MessageBoxForm", Sub(f)
                                       text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                                       f.DialogResult = result
                                   End Sub, action)
        Return text
    End Function

    ''' <summary>
    ''' Calls a protected event raiser of a control, as a click of the user does.
    ''' </summary>
    Public Sub Raise(control As Object, method As String, e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub
End Module
