''' <summary>
''' Stands in for the ERP's menu program: sets the session values from App.config, opens the
''' opening-stock form and, when a transaction no., voucher no. and item code are given on the
''' command line, the saved entry to reopen.
''' </summary>
Public Module Launcher

    Public Function OpenForm(ByVal args() As String) As WMSOPUpdtupd
        Dim cfg = ConfigurationManager.AppSettings
        sComponentpath = IO.Path.GetDirectoryName(GetType(Launcher).Assembly.Location)
        sMenudesc = cfg("sMenudesc")
        sCompName = cfg("sCompName")
        sUserId = cfg("sUserId")
        sBranCode = cfg("sBranCode")
        sYearId = cfg("sYearId")
        dsnCompType = cfg("dsnCompType")
        dsnCompStr = cfg("dsnCompStr")
        Dim frm As New WMSOPUpdtupd()
        Dim fields() As String = {"doctype", "tranno", "docno", "itemcode"}
        Dim values As New List(Of String) From {cfg("doctype")}
        values.AddRange(args)
        For i As Integer = 0 To Math.Min(fields.Length, values.Count) - 1
            frm.Controls.Find(fields(i), True)(0).Text = values(i)
        Next
        Return frm
    End Function

    <STAThread()>
    Public Sub Main(ByVal args() As String)
        Application.Run(OpenForm(args))
    End Sub

End Module
