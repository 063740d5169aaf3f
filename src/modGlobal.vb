''' <summary>
''' Session values that the ERP's menu program sets before it opens a component, and the data
''' calls and help list that the components share.
''' </summary>
Public Module modGlobal

    ''' <summary>
    ''' Launcher.OpenForm assigns these and dsnCompType/dsnCompStr from App.config before it builds
    ''' the form, so code that runs while the form is built already sees them. Until then each one
    ''' holds the empty string.
    ''' </summary>
    Public sComponentpath As String = ""
    Public sMenudesc As String = ""
    Public sCompName As String = ""
    Public sUserId As String = ""
    Public sBranCode As String = ""
    Public sYearId As String = ""
    ' ADO.NET provider invariant name (DbProviderFactories) and its connection string.
    Public dsnCompType As String = ""
    Public dsnCompStr As String = ""
    ' Format of the date literals in SQL.
    Public sDtQuery As String = "yyyy-MM-dd"

    ''' <summary>
    ''' The caller owns the open connection and must dispose it, as FillTable and exec_sql do with
    ''' Using. An unregistered provider name makes GetFactory throw, and a bad connection string
    ''' makes Open throw. Neither error is caught here.
    ''' </summary>
    Private Function OpenConnection(ByVal sType As String, ByVal sConnStr As String) As DbConnection
        Dim conn As DbConnection = DbProviderFactories.GetFactory(sType).CreateConnection()
        conn.ConnectionString = sConnStr
        conn.Open()
        Return conn
    End Function

    ''' <summary>
    ''' The query's rows. Values go in as parameters named @p0, @p1, ... in the order given.
    ''' </summary>
    Private Function FillTable(ByVal sType As String, ByVal sConnStr As String, ByVal sQuery As String, ByVal ParamArray values() As Object) As DataTable
        ' The table is declared outside the Using blocks so it outlives them. Load copies every
        ' row before the reader, command and connection are disposed, in the reverse order they
        ' were opened.
        Dim dt As New DataTable
        Using conn As DbConnection = OpenConnection(sType, sConnStr)
            Using cmd As DbCommand = conn.CreateCommand()
                cmd.CommandText = sQuery
                For i As Integer = 0 To values.Length - 1
                    Dim prm As DbParameter = cmd.CreateParameter()
                    ' Values are bound by position: values(0) becomes @p0, values(1) becomes @p1.
                    ' With no values the loop does not run, and the query must then carry its
                    ' literals in its text.
                    prm.ParameterName = "@p" & i
                    prm.Value = values(i)
                    cmd.Parameters.Add(prm)
                Next
                Using rdr As DbDataReader = cmd.ExecuteReader()
                    dt.Load(rdr)
                End Using
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' No values are passed, so anything the query compares against must already be written into
    ''' sQuery.
    ''' </summary>
    Public Function getdata(ByVal sType As String, ByVal sConnStr As String, ByVal sQuery As String) As DataTable
        Return FillTable(sType, sConnStr, sQuery)
    End Function

    ''' <summary>
    ''' Does the same work as getdata.
    ''' </summary>
    Public Function getdataseq(ByVal sType As String, ByVal sConnStr As String, ByVal sQuery As String) As DataTable
        Return FillTable(sType, sConnStr, sQuery)
    End Function

    ''' <summary>
    ''' Runs the statement. Returns "" when it worked, else the error's message.
    ''' </summary>
    Public Function exec_sql(ByVal sType As String, ByVal sConnStr As String, ByVal sQuery As String) As String
        ' Failures to open the connection and failures of the statement both end in the Catch.
        ' Callers must therefore compare the result with "" rather than catch an exception. The
        ' count of affected rows is discarded.
        Try
            Using conn As DbConnection = OpenConnection(sType, sConnStr)
                Using cmd As DbCommand = conn.CreateCommand()
                    cmd.CommandText = sQuery
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Public Function check_tranexist(ByVal sType As String, ByVal sConnStr As String, ByVal sTable As String, ByVal sCond As String) As Boolean
        ' sTable and sCond are joined into the text unchanged, so sCond must be a complete
        ' condition with its literals already quoted. The result is True when at least one row
        ' matches.
        Return FillTable(sType, sConnStr, "select 1 from " & sTable & " where " & sCond).Rows.Count > 0
    End Function

    Public Function calcDiv(ByVal a As Double, ByVal b As Double) As Double
        ' Without this check a Double division by zero would give Infinity or NaN. For example,
        ' calcDiv(500, 0) is 0 and calcDiv(500, 100) is 5.
        If b = 0 Then Return 0
        Return a / b
    End Function

    Public Function GetItems(ByVal sItemCode As String) As DataTable
        ' Trim runs before binding, so " TILE01 " finds the TILE01 row. An unknown code gives an
        ' empty table, not Nothing.
        Return FillTable(dsnCompType, dsnCompStr, "select * from icitems where itemcode=@p0", Trim(sItemCode))
    End Function

    ''' <summary>
    ''' A modal list of the items (code, description, unit). Enter or a double-click picks the
    ''' row and returns its code; closing without a pick returns sValue unchanged.
    ''' </summary>
    Public Function HelpShow(ByVal sHelpName As String, ByVal sFormName As String, ByVal sValue As String, ByVal sField As String, ByVal nBranCode As Integer, ByVal sCond As String) As String
        ' All items are read once, ordered by code, before the window opens. Their row order is
        ' the order of the list.
        Dim dt As DataTable = FillTable(dsnCompType, dsnCompStr, "select itemcode,itemdesc,pkngunit from icitems order by itemcode")
        ' Starts as sValue so that closing the window without a pick hands back the caller's
        ' value.
        Dim sPicked As String = sValue
        Using frm As New Form()
            frm.Text = "Help: " & sHelpName
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.Size = New Size(640, 400)
            Dim lst As New ListView()
            lst.Name = "lstHelp"
            lst.Dock = DockStyle.Fill
            lst.View = View.Details
            lst.FullRowSelect = True
            lst.MultiSelect = False
            lst.HideSelection = False
            lst.Columns.Add("Code", 140)
            lst.Columns.Add("Description", 340)
            lst.Columns.Add("Unit", 120)
            For Each row As DataRow In dt.Rows
                ' DBNull.ToString gives "", so a null description or unit shows as blank instead
                ' of failing in Trim.
                lst.Items.Add(New ListViewItem(New String() {Trim(row!itemcode.ToString), Trim(row!itemdesc.ToString), Trim(row!pkngunit.ToString)}))
            Next
            ' With the first row already selected, Enter picks it at once. An empty table leaves
            ' nothing selected, so Enter and double-click do nothing.
            If lst.Items.Count > 0 Then
                lst.Items(0).Selected = True
                lst.Items(0).Focused = True
            End If
            ' Double-click and Enter both go through pick. It sets sPicked only when a row is
            ' selected, then closes the window, which ends ShowDialog.
            Dim pick As Action = Sub()
                                     If lst.SelectedItems.Count > 0 Then
                                         sPicked = lst.SelectedItems(0).Text
                                         frm.Close()
                                     End If
                                 End Sub
            AddHandler lst.DoubleClick, Sub(s, e) pick()
            AddHandler lst.KeyDown, Sub(s, e)
                                        If e.KeyCode = Keys.Enter Then pick()
                                    End Sub
            frm.Controls.Add(lst)
            ' Blocks until the window closes. The Using block then disposes the window, and
            ' sPicked, captured by pick, holds the result.
            frm.ShowDialog()
        End Using
        Return sPicked
    End Function

End Module
