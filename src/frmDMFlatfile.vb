''' <summary>
''' Hosts the CM_FLAT report viewer as an MDI child. The viewer is formatted on load, and the report
''' is generated from the two date pickers when Button2 is clicked.
''' </summary>
Public Class frmDMFlatfile
    Dim report As New ReportUtil
    Private Sub frmDMFlatfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        ReportUtil.FormatViewer(Me.CR)
    End Sub

    Public Sub Generate()
        ' The keys DATE1 and DATE2 carry the picker values into the CM_FLAT report.
        Dim filter As New Dictionary(Of String, Object)

        filter.Add("DATE1", Me.Date1.Value)
        filter.Add("DATE2", Me.Date2.Value)

        report.Generate("CM_FLAT", filter, Me.CR)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Generate()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
