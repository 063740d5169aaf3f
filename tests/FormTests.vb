Imports System.Reflection
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The jobs of the opening-stock form, through the form as the launcher opens it, on the
''' PostgreSQL test database of App.config. Needs a display with a window manager.
''' </summary>
Public Class FormTests
    Implements IDisposable

    Private ReadOnly sConn As String = ConfigurationManager.AppSettings("dsnCompStr")
    Private frm As WMSOPUpdtupd

    ''' <summary>
    ''' xUnit creates a new instance for each test, so each test starts from freshly seeded rows.
    ''' The assembly attribute runs the tests one at a time, which keeps them from clashing over
    ''' these shared tables.
    ''' </summary>
    Public Sub New()
        Seed()
    End Sub

    ''' <summary>Each test's own rows: a year, two stock types, locations of two branches, two items.</summary>
    Private Sub Seed()
        ' Every table is emptied first, so what one test saved cannot reach the next. The inserts
        ' give values by position, so they depend on each table's column order.
        Sql("delete from WMSTran; delete from icloca; delete from icstocktypes; delete from icitems; delete from adyears;" &
            "insert into adyears values ('2026', '2026-04-01');" &
            "insert into icstocktypes values (1, 'Fresh'), (2, 'Damaged');" &
            "insert into icloca values (2, 'Yard', 1, 0), (1, 'Main Store', 1, null), (3, 'Old Shed', 1, 1), (4, 'City Store', 2, 0);" &
            "insert into icitems values ('TILE01', 'Floor tile', 'BOX', 4, 1.44, 0), ('TILE02', 'Wall tile', 'CTN', 8, 2.5, 0);")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing Then frm.Dispose()
    End Sub

    Private Sub Sql(ByVal sQuery As String)
        ' exec_sql returns the error text instead of throwing. Comparing it with "" turns a failed
        ' statement into a test failure that shows the message.
        Assert.Equal("", exec_sql("Npgsql", sConn, sQuery))
    End Sub

    Private Function Rows(ByVal sQuery As String) As DataRowCollection
        ' Uses the provider name Npgsql directly, which must be registered with
        ' DbProviderFactories, instead of dsnCompType.
        Return getdata("Npgsql", sConn, sQuery).Rows
    End Function

    ''' <summary>Runs a message loop for ms milliseconds: unlike DoEvents, it passes keys through ProcessCmdKey.</summary>
    Private Sub Pump(ByVal ms As Integer)
        ' Application.Run on a context with no main form loops until ExitThread. The forms Timer
        ' raises Tick inside that same loop after ms milliseconds.
        Dim ctx As New ApplicationContext
        Using tmr As New Timer With {.Interval = ms}
            AddHandler tmr.Tick, Sub() ctx.ExitThread()
            tmr.Start()
            Application.Run(ctx)
        End Using
    End Sub

    Private Sub Open(ParamArray args() As String)
        ' Launcher places these args after the configured doctype, as tranno, docno and itemcode.
        ' Pump(800) gives the form time to fill its lists before any assertion.
        frm = Launcher.OpenForm(args)
        frm.Show()
        frm.Activate()
        Pump(800)
    End Sub

    Private Function Ctl(ByVal name As String) As Control
        ' Searches nested controls too. (0) throws when no control has the name.
        Return frm.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Focuses the field and types into it; focusing the next field leaves this one.</summary>
    Private Sub TypeInto(ByVal name As String, ByVal text As String)
        ' Tests type "" into qty just to move focus out of itemcode, as
        ' ItemCodeFillsDetailsOrWarnsAndClears does.
        Ctl(name).Focus()
        Pump(100)
        Ctl(name).Text = text
        Pump(100)
    End Sub

    Private Sub Click(ByVal name As String)
        ' Items(name) finds the tool strip item by its Name. The pump that follows lets a save
        ' finish and the form close.
        CType(Ctl("ToolStrip"), ToolStrip).Items(name).PerformClick()
        Pump(300)
    End Sub

    ''' <summary>Runs act, which must open a modal window; handle gets it from a timer and closes it.</summary>
    Private Sub OnDialog(ByVal act As Action, ByVal handle As Action(Of Form))
        ' act blocks inside the dialog's own message loop until the dialog closes. The timer is
        ' started beforehand, and that loop still delivers its ticks, so handle can act on the
        ' dialog. Any visible form other than frm counts as the dialog.
        Dim seen As Form = Nothing
        Using tmr As New Timer With {.Interval = 300}
            AddHandler tmr.Tick, Sub()
                                     For Each f As Form In Application.OpenForms
                                         If f IsNot frm AndAlso f.Visible Then seen = f
                                     Next
                                     If seen IsNot Nothing Then
                                         ' Stopping the timer before handle runs means the dialog
                                         ' is handled once and is not found again by a later tick.
                                         tmr.Stop()
                                         handle(seen)
                                     End If
                                 End Sub
            tmr.Start()
            act()
            Pump(300)
        End Using
        Assert.NotNull(seen)
    End Sub

    ''' <summary>The text of the message box that act shows, which is then closed.</summary>
    Private Function MessageOf(ByVal act As Action) As String
        Dim text As String = Nothing
        OnDialog(act, Sub(box)
                          ' Reads the message box form's non-public msgbox_text field by
                          ' reflection. If that type has no such field, GetField returns Nothing
                          ' and GetValue throws.
                          text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                          box.Close()
                      End Sub)
        Return text
    End Function

    ''' <summary>
    ''' Matches the args "7", "V7", "TILE02" of the reopen tests. Codes 2 and 2 are Yard and Damaged
    ''' in Seed, and amount 30 = 12 × 2.5.
    ''' </summary>
    Private Sub InsertSaved()
        Sql("insert into WMSTran (brancode, vochtype, vochno, tranno, itemcode, itemuniqid, qty, rate, amount, locacode, stocktypecode, iscancel) " &
            "values (1, 'OPS', 'V7', 7, 'TILE02', 'U7', 12, 2.5, 30, 2, 2, 0)")
    End Sub

    <Fact>
    Public Sub OpenShowsTitleYearAndThisBranchsLists()
        Open()
        Dim ver As String = FileVersionInfo.GetVersionInfo(GetType(WMSOPUpdtupd).Assembly.Location).FileVersion
        ' Without this check an empty version would still let the title comparison pass.
        Assert.NotEmpty(ver)
        Assert.Equal("Opening Stock @ Demo Company (ADMIN) Ver. " & ver, frm.Text)
        Assert.Equal("1", Ctl("brancode").Text)
        Assert.Equal("OPS", Ctl("doctype").Text)
        Assert.Equal(#4/1/2026#, CType(Ctl("docdate"), DateTimePicker).Value.Date)
        Dim loc As ComboBox = Ctl("locadesc"), stock As ComboBox = Ctl("stocktypedesc")
        ' Old Shed and City Store must be left out. Main Store, code 1, comes before Yard, code 2,
        ' even though Yard was inserted first.
        Assert.Equal({"Main Store", "Yard"}, loc.Items.Cast(Of DataRowView).Select(Function(r) r!locadesc.ToString))
        ' Expects code order (1 Fresh, 2 Damaged) rather than alphabetical order, which would put
        ' Damaged first.
        Assert.Equal({"Fresh", "Damaged"}, stock.Items.Cast(Of DataRowView).Select(Function(r) r!stocktypedesc.ToString))
        Assert.Equal("Main Store", loc.Text)
        Assert.Equal("Fresh", stock.Text)
    End Sub

    <Fact>
    Public Sub ReopenShowsTheSavedEntry()
        InsertSaved()
        Open("7", "V7", "TILE02")
        Dim shown = {"itemcode", "itemuniqid", "qty", "rate", "AMOUNT", "locadesc", "stocktypedesc", "itemdesc", "pkngunit", "packsize", "mtrspctn"}.Select(Function(n) Ctl(n).Text)
        ' The last four values come from TILE02's icitems row, not from WMSTran.
        Assert.Equal({"TILE02", "U7", "12", "2.5", "30", "Yard", "Damaged", "Wall tile", "CTN", "8", "2.5"}, shown)
    End Sub

    <Fact>
    Public Sub ItemCodeFillsDetailsOrWarnsAndClears()
        Open()
        TypeInto("itemcode", "TILE01")
        TypeInto("qty", "")
        Assert.Equal({"Floor tile", "BOX", "4", "1.44"}, {Ctl("itemdesc").Text, Ctl("pkngunit").Text, Ctl("packsize").Text, Ctl("mtrspctn").Text})
        TypeInto("itemcode", "NOPE")
        Assert.Equal("Invalid Code, Please re-enter correct one!", MessageOf(Sub() TypeInto("qty", "")))
        ' An unknown code must blank the text details and set the numeric ones to "0".
        Assert.Equal({"", "", "0", "0"}, {Ctl("itemdesc").Text, Ctl("pkngunit").Text, Ctl("packsize").Text, Ctl("mtrspctn").Text})
        ' Focus is back in Item Code: a blank code lets the form close without the message again.
        Ctl("itemcode").Text = ""
    End Sub

    <Fact>
    Public Sub HelpListPicksAnItemAndKeepsTheCodeWhenClosed()
        Open()
        OnDialog(Sub() CType(Ctl("h_itemcode"), Button).PerformClick(),
                 Sub(help)
                     Dim lst As ListView = help.Controls("lstHelp")
                     lst.Items(1).Selected = True
                     lst.Focus()
                     SendKeys.Send("{ENTER}")
                 End Sub)
        ' Items(1) is TILE02 because HelpShow orders the list by code.
        Assert.Equal({"TILE02", "Wall tile", "CTN"}, {Ctl("itemcode").Text, Ctl("itemdesc").Text, Ctl("pkngunit").Text})
        OnDialog(Sub()
                     ' F2 as the key reaches Item Code (Mono's SendKeys types it as "q").
                     GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl("itemcode"), {New KeyEventArgs(Keys.F2)})
                 End Sub, Sub(help) help.Close())
        ' The help window is closed without a pick, so HelpShow returns the code that was passed
        ' in and the field keeps it.
        Assert.Equal("TILE02", Ctl("itemcode").Text)
    End Sub

    <Fact>
    Public Sub AmountFollowsQuantityAndRate()
        Open()
        TypeInto("qty", "7")
        TypeInto("rate", "1.234")
        ' 7 × 1.234 = 8.638, shown as 8.64. Then 2 × 1.234 = 2.468, shown as 2.47.
        Assert.Equal("8.64", Ctl("AMOUNT").Text)
        TypeInto("qty", "2")
        Assert.Equal("2.47", Ctl("AMOUNT").Text)
    End Sub

    <Fact>
    Public Sub SaveNewWritesTheRowAndCostRateAndCloses()
        Open()
        TypeInto("itemcode", "TILE01")
        TypeInto("qty", "100")
        TypeInto("rate", "5")
        Click("cmdSav")
        Assert.True(frm.IsDisposed)
        Dim saved = Rows("select * from WMSTran")
        Assert.Equal(1, saved.Count)
        Dim r As DataRow = saved(0)
        ' Fixes only the first character, the last character and a length of 14 characters.
        Assert.Matches("^1\d{12}1$", r!vochno.ToString)
        Assert.StartsWith("TILE01_1_", r!itemuniqid.ToString)
        ' Amount 500 = 100 × 5. A positive quantity posts as a debit: D, sign 1, drqty 100, crqty
        ' 0.
        Assert.Equal(New Object() {1, "OPS", 1, #4/1/2026#, 1.0, "TILE01", "BOX", 4D, 1.44D, 1.0, 100D, 5D, 500D, 500D, 500D, 1, 100D, 5D, 500D, "D", 1, 100D, 0D, 500D, 0D, 1, 0},
                     {r!brancode, r!vochtype, r!tranno, r!vochdate, r!locacode, r!itemcode, r!pkngunit, r!packsize, r!mtrspctn, r!stocktypecode, r!qty, r!rate, r!amount, r!amtbcomm2, r!netamnt,
                      r!calccost, r!costqty, r!costrate, r!costamnt, r!drcrtype, r!drcrsign, r!drqty, r!crqty, r!dramount, r!cramount, r!stcktran, r!iscancel})
        Assert.Equal(5D, Rows("select costrate from icitems where itemcode='TILE01'")(0)!costrate)
    End Sub

    <Fact>
    Public Sub SaveReopenedUpdatesTheSameRow()
        InsertSaved()
        Open("7", "V7", "TILE02")
        TypeInto("rate", "3")
        Click("cmdSav")
        Dim saved = Rows("select * from WMSTran")
        Assert.Equal(1, saved.Count)
        ' The same row is kept, with vochno, tranno and itemuniqid unchanged. Amount 36 = 12 × the
        ' new rate 3.
        Assert.Equal(New Object() {"V7", 7, "U7", 3D, 36D, "D"}, {saved(0)!vochno, saved(0)!tranno, saved(0)!itemuniqid, saved(0)!rate, saved(0)!amount, saved(0)!drcrtype})
        Assert.Equal(3D, Rows("select costrate from icitems where itemcode='TILE02'")(0)!costrate)
    End Sub

    <Fact>
    Public Sub CloseWritesNothing()
        Open()
        TypeInto("itemcode", "TILE01")
        TypeInto("qty", "5")
        Click("cmdExt")
        Assert.True(frm.IsDisposed)
        ' Closing with cmdExt disposes the form without saving the typed item.
        Assert.Equal(0, Rows("select * from WMSTran").Count)
    End Sub

    <Fact>
    Public Sub EnterMovesToTheNextField()
        Open()
        TypeInto("qty", "7")
        ' The key reaches the form through ProcessCmdKey only because Pump runs a real message
        ' loop.
        SendKeys.Send("{ENTER}")
        Pump(500)
        Assert.Equal("rate", frm.ActiveControl.Name)
    End Sub

    <Fact>
    Public Sub TransactionNumberIsMaxPlusOneForBranchAndDocumentType()
        Sql("insert into WMSTran (brancode, vochtype, vochno, tranno) values (1, 'OPS', 'A', 41), (2, 'OPS', 'B', 90), (1, 'OTH', 'C', 70)")
        Open()
        TypeInto("itemcode", "TILE01")
        TypeInto("qty", "1")
        Click("cmdSav")
        ' The highest tranno for branch 1 and OPS is 41, so 42 is expected. The 90 of branch 2 and
        ' the 70 of OTH must be ignored.
        Assert.Equal(1, Rows("select * from WMSTran where tranno=42 and brancode=1 and vochtype='OPS'").Count)
    End Sub

    <Fact>
    Public Sub NegativeQuantityPostsACreditAndAverageCostIsThisBranchs()
        Sql("insert into WMSTran (brancode, vochtype, vochno, tranno, itemcode, qty, costamnt, drcrsign) " &
            "values (1, 'OPS', 'A', 1, 'TILE01', 100, 500, 1), (2, 'OPS', 'B', 1, 'TILE01', 10, 1000, 1)")
        Open()
        TypeInto("itemcode", "TILE01")
        TypeInto("qty", "-20")
        TypeInto("rate", "5")
        Click("cmdSav")
        Dim r As DataRow = Rows("select * from WMSTran where tranno=2")(0)
        ' A quantity of -20 posts as a credit of 20. costamnt 100 = 20 × branch 1's average of 5.
        ' tranno is 2 because branch 1's OPS highest is 1.
        Assert.Equal(New Object() {"C", -1, 0D, 20D, 0D, 100D, 20D, 100D}, {r!drcrtype, r!drcrsign, r!drqty, r!crqty, r!dramount, r!cramount, r!costqty, r!costamnt})
        Assert.Equal(5D, Rows("select costrate from icitems where itemcode='TILE01'")(0)!costrate)
    End Sub

    <Fact>
    Public Sub SaveWarnsAndWritesNothingForEachMissingField()
        Dim cases()() As String = {
            New String() {"", "", "5", "Invalid Item, Document cannot be Saved!"},
            New String() {"update icloca set iscancel=1", "TILE01", "5", "Invalid Location, Document cannot be Saved!"},
            New String() {"delete from icstocktypes", "TILE01", "5", "Invalid Stock Type, Document cannot be Saved!"},
            New String() {"", "TILE01", "0", "Invalid Quantity, Document cannot be Saved!"}}
        For Each c As String() In cases
            ' Each case first breaks one thing: every location cancelled, or no stock types. An
            ' empty code or a zero quantity needs no setup.
            If c(0) <> "" Then Sql(c(0))
            Open()
            TypeInto("itemcode", c(1))
            TypeInto("qty", c(2))
            Assert.Equal(c(3), MessageOf(Sub() Click("cmdSav")))
            Assert.Equal(0, Rows("select * from WMSTran").Count)
            ' Seed runs again so the next case starts from the full data.
            frm.Dispose()
            Seed()
        Next
    End Sub

End Class
