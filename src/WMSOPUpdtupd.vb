''' <summary>
''' Edits one stock transaction line in the WMSTran table for the current branch, then recomputes
''' the item's average cost. Load fills the location and stock-type lists and sets the document date
''' to the start of the financial year. It also reads any row that already matches the branch,
''' document type, transaction number, document number and item code on the form, along with the
''' item's master details. The item lookup, focus-loss and quantity or rate handlers keep the item
''' fields and the amount in step, and most of them check AddMode first. Saving validates the line,
''' assigns a transaction number and document number when they are blank, inserts a bare row if none
''' exists, updates every column, recalculates the item's cost rate in icitems and closes the form.
''' </summary>
Public Class WMSOPUpdtupd

    ''' <summary>
    ''' AddMode and misErrors hold VariantType enum values used as plain numbers: VariantType.Empty
    ''' is 0 and VariantType.Null is 1, so setting AddMode to Null makes the AddMode &gt;= 1 checks
    ''' pass.
    ''' </summary>
    Dim ActiInit, CurRec, AddMode, misErrors As VariantType
    Dim mQuery As String
    Dim MaxCode, CurrCode As VariantType
    Private mtranno As Integer
    Dim dtFindHelpData As DataTable
    Dim mFindQuery As String
    Dim mFindCond As String
    Dim mErrMessage As String
    Dim AlowAdd As Boolean
    Dim AlowEdt As Boolean
    Dim AlowDel As Boolean
    Dim AlowPrnt As Boolean
    Dim mCurrDate As Date
    ''' <summary>
    ''' Turns Enter into Tab for the listed control types, so Enter moves focus to the next control.
    ''' The type name and each literal are both upper-cased, so a CheckBox matches the "Checkbox"
    ''' literal. The key comes from the message's WParam, which carries the virtual key alone, so
    ''' Enter with a modifier also matches Keys.Enter.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim keyPressed As Keys = CType(msg.WParam.ToInt32(), Keys)
        Select Case keyPressed
            Case Keys.Enter
                Dim ctlName As String
                ctlName = ActiveControl.GetType.Name.Trim.ToUpper
                If ctlName = "NumericUpDown".ToUpper Then
                    Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                ElseIf ctlName = "TextBox".ToUpper Then
                    Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                ElseIf ctlName = "RadioButton".ToUpper Then
                    Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                ElseIf ctlName = "DateTimePicker".ToUpper Then
                    Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                ElseIf ctlName = "ComboBox".ToUpper Then
                    Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                ElseIf ctlName = "Checkbox".ToUpper Then
                    Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                ElseIf ctlName = "TabControl".ToUpper Then
                    Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                ElseIf ctlName = "Splitcontainer".ToUpper Then
                Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    ''' <summary>
    ''' Doubles each single quote so that text can sit inside a quoted SQL literal; for example
    ''' O'Neil becomes O''Neil. Numeric values in this file go through Val instead and are not
    ''' quoted.
    ''' </summary>
    Private Function SqlStr(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Order matters here: brancode must be set before bindlocadesc reads it, and both lists must
    ''' be bound before the saved location and stock type are assigned as SelectedValue.
    ''' </summary>
    Private Sub WMSOPUpdtupd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cVersion As String = ""
        Dim strName As String = Me.GetType().Assembly.GetName().Name
        strName = strName & ".dll"


        ' The version is read from the assembly's file in the component folder; when that file is
        ' absent the caption ends with an empty version.
        If System.IO.File.Exists(sComponentpath & "\" & strName) Then
            Dim compInfo = FileVersionInfo.GetVersionInfo(sComponentpath & "\" & strName)
            cVersion = compInfo.FileVersion.ToString()
        End If

        Text = sMenudesc & " @ " & sCompName & " (" & sUserId & ")" & " Ver. " & cVersion

        brancode.Text = sBranCode
        BindStockTypes()
        bindlocadesc()
        ' With AddMode at 1 before the fields are filled, the qty and rate TextChanged handlers
        ' recompute the amount while the saved row is copied in. The stored AMOUNT is assigned
        ' after both, so it replaces the recomputed value.
        AddMode = VariantType.Null
        mQuery = "Select * from adyears where yearid='" & SqlStr(sYearId) & "' "
        Dim dtYR As DataTable
        dtYR = getdata(dsnCompType, dsnCompStr, mQuery)
        ' The document date is set to the start of the current year and disabled further down;
        ' save resets it the same way, so every saved row carries that date.
        If dtYR.Rows.Count >= 1 Then
            If IsDBNull(dtYR.Rows(0)!yearfrom) Then
            Else
                docdate.Value = CDate(dtYR.Rows(0)!yearfrom)
            End If
        End If
        ' Matches on the branch, document type, transaction number, document number and item code
        ' as they stand on the form when it loads. Only the first matching row is read, and with
        ' no match the fields keep their initial values.
        mQuery = "Select * from WMSTran where (iscancel is null or iscancel<=0) and " & _
                    "brancode=" & Val(brancode.Text) & " and " & _
                    "vochtype='" & SqlStr(Trim(doctype.Text)) & "' and "
        mQuery = mQuery & "tranno=" & Val(tranno.Text) & " and "
        mQuery = mQuery & "vochno='" & SqlStr(Trim(docno.Text)) & "' and itemcode='" & SqlStr(Trim(itemcode.Text)) & "' "

        Dim dt As DataTable
        dt = getdata(dsnCompType, dsnCompStr, mQuery)
        If dt.Rows.Count >= 1 Then
            If IsDBNull(dt.Rows(0)!itemcode) Then
            Else
                itemcode.Text = Trim(dt.Rows(0)!itemcode)
            End If
            If IsDBNull(dt.Rows(0)!itemuniqid) Then
            Else
                itemuniqid.Text = Trim(dt.Rows(0)!itemuniqid)
            End If
            If IsDBNull(dt.Rows(0)!QTY) Then
            Else
                ' Val turns the stored numbers into plain text with no fixed format, so for
                ' example 12.50 shows as 12.5.
                qty.Text = Val(dt.Rows(0)!QTY)
            End If
            If IsDBNull(dt.Rows(0)!rate) Then
            Else
                rate.Text = Val(dt.Rows(0)!rate)
            End If
            If IsDBNull(dt.Rows(0)!AMOUNT) Then
            Else
                AMOUNT.Text = Val(dt.Rows(0)!AMOUNT)
            End If
            If IsDBNull(dt.Rows(0)!locacode) Then
            Else
                locadesc.SelectedValue = Val(dt.Rows(0)!locacode)
            End If
            If IsDBNull(dt.Rows(0)!stocktypecode) Then
            Else
                stocktypedesc.SelectedValue = Val(dt.Rows(0)!stocktypecode)
            End If
        End If
        ' Item master details come from GetItems for whatever item code is now on the form,
        ' whether it came from the saved row or was already there.
        Dim itemdt As DataTable = GetItems(itemcode.Text)
        If itemdt.Rows.Count >= 1 Then
            If IsDBNull(itemdt.Rows(0)!itemdesc) Then
            Else
                itemdesc.Text = Trim(itemdt.Rows(0)!itemdesc)
            End If
            If IsDBNull(itemdt.Rows(0)!pkngunit) Then
            Else
                pkngunit.Text = Trim(itemdt.Rows(0)!pkngunit)
            End If
            If IsDBNull(itemdt.Rows(0)!packsize) Then
            Else
                packsize.Text = Val(itemdt.Rows(0)!packsize)
            End If
            If IsDBNull(itemdt.Rows(0)!mtrspctn) Then
            Else
                mtrspctn.Text = Val(itemdt.Rows(0)!mtrspctn)
            End If
        End If
        docdate.Enabled = False
        itemcode.ReadOnly = False
        h_itemcode.Enabled = True
        locadesc.Enabled = True
    End Sub

    ''' <summary>
    ''' Binds the stock-type list ordered by code and selects the first entry when any exist, so a
    ''' new line defaults to the lowest stock type code.
    ''' </summary>
    Private Sub BindStockTypes()
        Dim dt As DataTable = getdata(dsnCompType, dsnCompStr, "select * from icstocktypes order by stocktypecode ")
        stocktypedesc.DisplayMember = "stocktypedesc"
        stocktypedesc.ValueMember = "stocktypecode"
        stocktypedesc.DataSource = dt.DefaultView
        stocktypedesc.SelectedIndex = -1
        If dt.Rows.Count > 0 Then stocktypedesc.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Lists only uncancelled locations of the branch in brancode, sorted by description. With no
    ''' rows the selection is cleared, and save then rejects the line as having an invalid location.
    ''' </summary>
    Private Sub bindlocadesc()
        mQuery = "select locacode,locadesc from icloca " & _
                     "where (iscancel is null or iscancel<=0) and " & _
                     "brancode=" & Val(brancode.Text) & " " & _
                     "order by locadesc"
        Dim dtloc As DataTable = getdataseq(dsnCompType, dsnCompStr, mQuery)
        locadesc.DisplayMember = "locadesc"
        locadesc.ValueMember = "locacode"
        locadesc.DataSource = dtloc.DefaultView
        If dtloc.Rows.Count <= 0 Then
            locadesc.SelectedIndex = -1
        Else
            locadesc.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' The amount is quantity times rate rounded to two places, with empty text read as 0; for
    ''' example qty -3 and rate 1.25 give -3.75, so a negative quantity gives a negative amount.
    ''' </summary>
    Private Sub RefrTotal()
        AMOUNT.Text = Math.Round(Val(qty.Text) * Val(rate.Text), 2)
    End Sub

    Private Sub cmdsav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSav.Click
        Dim dtYR As DataTable
        Dim nextTranno As Double

        Dim dt As DataTable
        Dim costrate As Double


        ' Recomputes the amount first so the saved amount always equals quantity times rate, even
        ' if the amount box was edited.
        RefrTotal()
        mQuery = "Select * from adyears where yearid='" & SqlStr(sYearId) & "' "
        dtYR = getdata(dsnCompType, dsnCompStr, mQuery)
        If dtYR.Rows.Count < 1 Then
        Else
            If IsDBNull(dtYR.Rows(0)!yearfrom) Then
            Else
                docdate.Value = CDate(dtYR.Rows(0)!yearfrom)
            End If
        End If

        ' Each check runs only while misErrors is still 0, so at most one warning appears per
        ' attempt. A zero quantity is rejected, but a negative one is allowed and is saved as a
        ' credit below.
        misErrors = VariantType.Empty
        If misErrors <= 0 And Len(Trim(itemcode.Text)) <= 0 Then
            MsgBox("Invalid Item, Document cannot be Saved!", , "WARNING")
            misErrors = misErrors + 1
        End If

        If misErrors <= 0 And Val(locadesc.SelectedValue) <= 0 Then
            MsgBox("Invalid Location, Document cannot be Saved!", , "WARNING")
            misErrors = misErrors + 1
        End If
        If misErrors <= 0 And Len(Trim(stocktypedesc.Text)) <= 0 Then
            MsgBox("Invalid Stock Type, Document cannot be Saved!", , "WARNING")
            misErrors = misErrors + 1
        End If
        If misErrors <= 0 And Val(qty.Text) = 0 Then
            MsgBox("Invalid Quantity, Document cannot be Saved!", , "WARNING")
            misErrors = misErrors + 1
        End If
        If misErrors > 0 Then Exit Sub

        txtMessage.Text = ""
        misErrors = VariantType.Empty
        mErrMessage = ""
        ' A blank or zero transaction number gets the highest number used for this branch and
        ' document type plus one, counting cancelled rows too; for example a maximum of 41 gives
        ' 42, and no rows give 1.
        If Val(tranno.Text) <= 0 Then
            mQuery = "select max(tranno) as tranno from WMSTran where " & _
                     "brancode=" & Val(brancode.Text) & " and " & _
                     "vochtype='" & SqlStr(doctype.Text) & "' "
            mQuery = mQuery & "and tranno is not null "

            nextTranno = 0
            Dim dtMax As DataTable
            dtMax = getdataseq(dsnCompType, dsnCompStr, mQuery)
            If dtMax.Rows.Count <= 0 Then
                nextTranno = 0
            Else
                If IsDBNull(dtMax.Rows(0)!tranno) Then
                    nextTranno = 0
                Else
                    nextTranno = Val(dtMax.Rows(0)!tranno)
                End If
            End If
            nextTranno = nextTranno + 1
            tranno.Text = nextTranno
        End If

        ' A blank or **NEW** document number becomes the branch code, the current time as
        ' yyyyMMddhhmm and the transaction number joined together. The hh format is the 12-hour
        ' clock, so morning and afternoon times read alike.
        If Len(Trim(docno.Text)) <= 0 Or docno.Text = "**NEW**" Then
            docno.Text = Trim(brancode.Text) & Format(Now, "yyyyMMddhhmm") & Trim(tranno.Text)
        End If

        If Len(Trim(itemuniqid.Text)) <= 0 Then
            ' The unique id joins item code, branch, the same timestamp, document type run
            ' together with document number, and transaction number, with underscores between the
            ' parts.
            itemuniqid.Text = Trim(itemcode.Text) & "_" & Trim(brancode.Text) & "_" & Format(Now, "yyyyMMddhhmm") & "_" & Trim(doctype.Text) & Trim(docno.Text) & "_" & Trim(tranno.Text)

        End If
        ' This filter matches the one the Update below builds, so the existence check and the
        ' update target the same row.
        mQuery = "brancode=" & Val(brancode.Text) & " and " & _
                 "vochtype='" & SqlStr(Trim(doctype.Text)) & "' and tranno=" & Val(tranno.Text) & " and "
        mQuery = mQuery & "vochno='" & SqlStr(Trim(docno.Text)) & "' "

        ' Inserts a bare keyed row only when none exists, so the Update below always has a row to
        ' change and a resave overwrites the same row.
        If check_tranexist(dsnCompType, dsnCompStr, "WMSTran", mQuery) Then
        Else
            mQuery = "Insert Into WMSTran(brancode,vochtype,vochno,tranno,iscancel) "
            mQuery = mQuery & "Values(" & Val(brancode.Text) & ",'" & SqlStr(Trim(doctype.Text)) & "','" & SqlStr(Trim(docno.Text)) & "',"
            mQuery = mQuery & Val(tranno.Text) & ",0)"
            mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
            If Len(Trim(mErrMessage)) > 0 Then
                MsgBox(mErrMessage)
                Exit Sub
            End If
        End If

        ' Debit and credit columns follow the sign of the quantity. For qty -5 at rate 10, amount
        ' -50, the row gets drcrtype C, drcrsign -1, crQTY 5 and cramount 50, while costQTY and
        ' costamnt hold the absolute values 5 and 50. Discount and tax are zero, so the net amount
        ' equals the amount.
        mQuery = "Update WMSTran Set "
        mQuery = mQuery & "vochdate='" & Format(docdate.Value, sDtQuery) & "',"
        mQuery = mQuery & "locacode=" & Val(locadesc.SelectedValue) & ","
        mQuery = mQuery & "itemcode='" & SqlStr(Trim(itemcode.Text)) & "',"
        mQuery = mQuery & "itemuniqid='" & SqlStr(Trim(itemuniqid.Text)) & "',"
        mQuery = mQuery & "pkngunit='" & SqlStr(pkngunit.Text) & "',"
        mQuery = mQuery & "packsize=" & Val(packsize.Text) & ","
        mQuery = mQuery & "mtrspctn=" & Val(mtrspctn.Text) & ","
        ' A DBNull stock type selection stores stock type code 1.
        If IsDBNull(stocktypedesc.SelectedValue) Then
            mQuery = mQuery & "stocktypecode=1,"
        Else
            mQuery = mQuery & "stocktypecode=" & Val(stocktypedesc.SelectedValue) & ","
        End If
        mQuery = mQuery & "qty=" & Val(qty.Text) & ","
        mQuery = mQuery & "rate=" & Val(rate.Text) & ","
        mQuery = mQuery & "amount=" & Val(AMOUNT.Text) & ","
        mQuery = mQuery & "discpct=0,discamnt=0,staxpct=0,staxamnt=0,commamnt2=0,amtbcomm2=" & Val(AMOUNT.Text) & ",netamnt=" & Val(AMOUNT.Text) & ","
        mQuery = mQuery & "calccost=1,costQTY=" & Math.Abs(Val(qty.Text)) & ","
        mQuery = mQuery & "costrate=" & Val(rate.Text) & ",costamnt=" & Math.Abs(Val(AMOUNT.Text)) & ","
        If Val(qty.Text) < 0 Then
            mQuery = mQuery & "drcrtype='C',drcrsign=-1,"
            mQuery = mQuery & "crQTY=" & Math.Abs(Val(qty.Text)) & ",drQTY=0,"
            mQuery = mQuery & "cramount=" & Math.Abs(Val(AMOUNT.Text)) & ",dramount=0,stcktran=1,"
        Else
            mQuery = mQuery & "drcrtype='D',drcrsign=1,"
            mQuery = mQuery & "drQTY=" & Math.Abs(Val(qty.Text)) & ",crQTY=0,"
            mQuery = mQuery & "dramount=" & Math.Abs(Val(AMOUNT.Text)) & ",cramount=0,stcktran=1,"
        End If
        ' iscancel is reset to 0 so the row is counted by the cost query below and found by Load's
        ' lookup.
        mQuery = mQuery & "iscancel=0 where "
        mQuery = mQuery & "brancode=" & Val(brancode.Text) & " and " & _
                 "vochtype='" & SqlStr(Trim(doctype.Text)) & "' and tranno=" & Val(tranno.Text) & " and "
        mQuery = mQuery & "vochno='" & SqlStr(Trim(docno.Text)) & "' "
        mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
        If Len(Trim(mErrMessage)) > 0 Then
            MsgBox(mErrMessage)
            Exit Sub
        End If

        costrate = 0
        ' Average cost is signed cost amount over signed quantity across all uncancelled rows for
        ' this branch and item. Example: a debit of 100 costing 500 and a credit of 20 costing 100
        ' give 80 and 400, so the rate is 5.
        mQuery = "select sum(abs(isnull(qty,0))*isnull(drcrsign,0)) as costqty,sum(isnull(costamnt,0)*isnull(drcrsign,0)) as costamnt "
        mQuery = mQuery & "from WMSTran "
        mQuery = mQuery & "where (iscancel is null or iscancel<=0) and " & _
                          "brancode=" & Val(brancode.Text) & " and " & _
                          "itemcode='" & SqlStr(Trim(itemcode.Text)) & "' "
        ' Null sums, as when no rows match, count as 0; the division itself is left to calcDiv.
        dt = getdata(dsnCompType, dsnCompStr, mQuery)
        If dt.Rows.Count >= 1 Then
            costrate = IIf(IsDBNull(dt.Rows(0)!costamnt), 0, Val(dt.Rows(0)!costamnt))
            costrate = calcDiv(costrate, IIf(IsDBNull(dt.Rows(0)!costqty), 0, Val(dt.Rows(0)!costqty)))
        End If
        ' The new average cost is written to the item master, and the form then closes.
        mQuery = "update icitems set costrate=" & costrate & " where itemcode='" & SqlStr(Trim(itemcode.Text)) & "' "
        mErrMessage = exec_sql(dsnCompType, dsnCompStr, mQuery)
        Close()
    End Sub

    Private Sub cmdext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the item lookup through HelpShow only when AddMode is at least 1. It then copies
    ''' description, packing unit, pack size and mtrspctn from the first GetItems row; a null column
    ''' leaves that field's current text unchanged.
    ''' </summary>
    Private Sub h_itemcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_itemcode.Click
        Dim itemdt As DataTable
        If AddMode >= 1 Then
            itemcode.Text = HelpShow("itemcode", Me.Name, itemcode.Text, "itemcode", CInt(Val(brancode.Text)), "")
            If Len(Trim(itemcode.Text)) <> 0 Then
                itemdt = GetItems(itemcode.Text)
                If itemdt.Rows.Count >= 1 Then
                    itemdesc.Text = IIf(IsDBNull(itemdt.Rows(0)!itemdesc), "", itemdt.Rows(0)!itemdesc)
                    If IsDBNull(itemdt.Rows(0)!pkngunit) Then
                    Else
                        pkngunit.Text = itemdt.Rows(0)!pkngunit
                    End If
                    If IsDBNull(itemdt.Rows(0)!packsize) Then
                    Else
                        packsize.Text = Val(itemdt.Rows(0)!packsize)
                    End If
                    If IsDBNull(itemdt.Rows(0)!mtrspctn) Then
                    Else
                        mtrspctn.Text = Val(itemdt.Rows(0)!mtrspctn)
                    End If
                End If
            End If
            ' Focus returns to the item code after the lookup, so leaving it later fires
            ' itemcode_LostFocus, which reloads the same details.
            itemcode.Focus()
        End If

    End Sub
    ''' <summary>
    ''' F2 in the item code box runs the same lookup as the button; other keys pass through
    ''' untouched.
    ''' </summary>
    Private Sub itemcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles itemcode.KeyDown
        Dim itemdt As DataTable
        If AddMode >= 1 Then
            If e.KeyCode = Keys.F2 Then
                itemcode.Text = HelpShow("itemcode", Me.Name, itemcode.Text, "itemcode", CInt(Val(brancode.Text)), "")
                If Len(Trim(itemcode.Text)) <> 0 Then
                    itemdt = GetItems(itemcode.Text)
                    If itemdt.Rows.Count >= 1 Then
                        itemdesc.Text = IIf(IsDBNull(itemdt.Rows(0)!itemdesc), "", itemdt.Rows(0)!itemdesc)
                        If IsDBNull(itemdt.Rows(0)!pkngunit) Then
                        Else
                            pkngunit.Text = itemdt.Rows(0)!pkngunit
                        End If
                        If IsDBNull(itemdt.Rows(0)!packsize) Then
                        Else
                            packsize.Text = Val(itemdt.Rows(0)!packsize)
                        End If
                        If IsDBNull(itemdt.Rows(0)!mtrspctn) Then
                        Else
                            mtrspctn.Text = Val(itemdt.Rows(0)!mtrspctn)
                        End If
                    End If
                End If
                itemcode.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears the item fields before the lookup so a changed or unknown code never keeps the
    ''' previous item's details. An unknown code warns and returns focus only when AddMode is at
    ''' least 1, and the amount is recomputed either way.
    ''' </summary>
    Private Sub itemcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemcode.LostFocus
        Dim itemdt As DataTable
        itemdesc.Text = ""
        pkngunit.Text = ""
        packsize.Text = 0
        mtrspctn.Text = 0
        If Len(Trim(itemcode.Text)) <> 0 Then
            itemdt = GetItems(itemcode.Text)
            If itemdt.Rows.Count >= 1 Then
                itemdesc.Text = IIf(IsDBNull(itemdt.Rows(0)!itemdesc), "", itemdt.Rows(0)!itemdesc)
                If IsDBNull(itemdt.Rows(0)!pkngunit) Then
                Else
                    pkngunit.Text = itemdt.Rows(0)!pkngunit
                End If
                If IsDBNull(itemdt.Rows(0)!packsize) Then
                Else
                    packsize.Text = Val(itemdt.Rows(0)!packsize)
                End If
                If IsDBNull(itemdt.Rows(0)!mtrspctn) Then
                Else
                    mtrspctn.Text = Val(itemdt.Rows(0)!mtrspctn)
                End If
            Else
                If Len(Trim(itemcode.Text)) <> 0 And AddMode >= 1 Then
                    MsgBox("Invalid Code, Please re-enter correct one!")
                    itemcode.Focus()
                End If
            End If
        End If
        RefrTotal()
    End Sub
    ''' <summary>
    ''' Recomputes the amount as rate changes, but only once Load has set AddMode; before that
    ''' AddMode still holds 0.
    ''' </summary>
    Private Sub rate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rate.TextChanged
        If AddMode < 1 Then Exit Sub
        RefrTotal()
    End Sub

    ''' <summary>
    ''' Same rule as rate_TextChanged: the quantity only drives the amount once AddMode is at least
    ''' 1.
    ''' </summary>
    Private Sub QTY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qty.TextChanged
        If AddMode < 1 Then Exit Sub
        RefrTotal()
    End Sub

End Class
