' Shows and prints the invoice adjustment Crystal Report for one reference number. Print loads
' INVOICE_ADJUSTMENT.rpt from the CR_Template folder under the startup path. It passes the trimmed
' reference both to the document and to the viewer's parameter collection, applies the credentials
' from connection to every report table, then binds the document to CRadj. Button2 prints whatever
' CDoc holds, so Print has to run first. Closing the form closes and disposes CDoc.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class frmInvoiceAdjPrint
  Dim Cparam As New ParameterField
  Dim CparamS As New ParameterFields
  Dim CparamVal As New ParameterDiscreteValue
  Dim CDoc As New ReportDocument
  Dim crtableLogoninfos As New TableLogOnInfos
  Dim crtableLogoninfo As New TableLogOnInfo
  Dim crConnectionInfo As New ConnectionInfo
  Dim CrTables As Tables
  Dim CrTable As Table
  Private Sub frmInvoiceAdjPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.MdiParent = frmMain
    ReportUtil.FormatViewer(CRadj)
  End Sub

  Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
    Try
      ' One copy, uncollated; a start and end page of 0 prints every page.
      CDoc.PrintToPrinter(1, False, 0, 0)
      MsgBox("Data has been send to printer", vbExclamation)
    Catch ex As Exception
      MsgBox(ex.Message, vbExclamation)
    End Try
  End Sub
  Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
    Me.Close()
  End Sub
  ''' <summary>
  ''' CDoc is created once per form instance, so it is released here along with the form.
  ''' </summary>
  Private Sub frmInvoiceAdjPrint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    CDoc.Close()
    CDoc.Dispose()
  End Sub
  Sub Print(cval As String)
    Try
      Cparam.Name = "referenceNo"
      CparamVal.Value = Trim(cval)
      ' Clearing the values and the collection first keeps earlier reference numbers from building
      ' up if Print is called again on the same form.
      Cparam.CurrentValues.Clear()
      Cparam.CurrentValues.Add(CparamVal)
      CparamS.Clear()
      CparamS.Add(Cparam)

      CDoc.Load(Application.StartupPath.ToString + "\CR_Template\INVOICE_ADJUSTMENT.rpt")
      With crConnectionInfo
        .ServerName = connection.server
        .DatabaseName = connection.db
        .UserID = connection.user
        .Password = connection.pass.ToString.Trim
      End With
      CDoc.Refresh()
      CDoc.SetParameterValue("referenceNo", Trim(cval))
      CrTables = CDoc.Database.Tables
      ' Each table gets the same connection details, so the report reads from the server and
      ' database in connection rather than the ones saved in the template.
      For Each CrTable In CrTables
        crtableLogoninfo = CrTable.LogOnInfo
        crtableLogoninfo.ConnectionInfo = crConnectionInfo
        CrTable.ApplyLogOnInfo(crtableLogoninfo)
      Next
      CRadj.ReportSource = CDoc
      CRadj.ParameterFieldInfo = CparamS
      CRadj.Refresh()
    Catch ex As Exception
      MsgBox(ex.Message, vbExclamation)
    End Try
  End Sub
End Class
