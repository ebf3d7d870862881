''' <summary>
''' Form that shows the daily remittance collection report for a picked date and limits printing to
''' once per date unless the user has reprint rights. Generate saves the picked date in
''' generatedDate and passes it as "date1". The print button derives a log id from that date,
''' refuses to print if a log already exists, and writes the log only after a print succeeds.
''' </summary>
Public Class frmRRCollectionDaily
    Dim rptUtil As New ReportUtil
    Dim logDao As New LogsDao
    Dim userDao As New UserDao
    Dim generatedDate As Date?
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Sub Generate()

        Dim params As New Dictionary(Of String, Object)
        ' Keeping this date means later picker changes don't change the log id until the report is
        ' generated again.
        generatedDate = Date1.Value
        params.Add("date1", generatedDate.Value)

        rptUtil.Generate("DAILY_RR_COLLECTION", params, CR)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Generate()
    End Sub

    Private Sub frmRRCollectionDaily_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(CR)
        ' With the viewer's own print and export hidden, printing goes through btnPrint, where the
        ' log check runs.
        CR.ShowExportButton = False
        CR.ShowPrintButton = False
        CR.ShowCopyButton = False
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Both calls always run, since And does not short-circuit.
        If logDao.haveLogs(getLogid) And Not userDao.canRePrintRRReports Then
            MsgBox("Daily collection remittance is already printed for the selected date.")
            Exit Sub
        End If
        ' A False result writes no log, so that date can still be printed.
        If rptUtil.printToPrinter Then
            addLog()
        End If
    End Sub
    Private Sub addLog()
        Dim idl As Object = getLogid()
        logDao.addLog("REMITTANCE", idl, "Print daily collection remittance")
    End Sub
    Private Function getLogid() As String
        ' The id depends only on the generated report's day, so all prints for that day share one log key;
        ' changing this format stops older logs from matching.
        Return "RR-PRNT-COLL-" & Format(If(generatedDate, Date1.Value), "MMddyyy")
    End Function
End Class
