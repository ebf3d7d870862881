' Shows a voucher and its cheque as two Crystal Reports documents in viewers and prints them on
' request. setVoucher must store the voucher number before the form activates, because each
' activation reloads both report templates, points every table at the database from the connection
' module's settings and passes the number as the VOUCHER parameter. The print buttons print the
' documents already loaded, and closing the form releases both.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmVoucherPrint

    Dim voucher As String

    Public Sub setVoucher(ByVal mVoucher As String)
        voucher = mVoucher
    End Sub

    ''' <summary>
    ''' Runs on every activation, so switching back to this MDI child reloads and re-queries both
    ''' reports.
    ''' </summary>
    Private Sub frmVoucherPrint_Activated(sender As Object, e As EventArgs) Handles Me.Activated


        loadVoucher()
        loadCheque()

    End Sub

    Private Sub frmVoucherPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        FormatViewer(CR)
        FormatViewer(CRCheque)
    End Sub

    ''' <summary>
    ''' Closes and disposes both documents loaded by the Activated handler.
    ''' </summary>
    Private Sub frmVoucherPrint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        CRSource.Close()
        CRSource.Dispose()
        CRSource2.Close()
        CRSource2.Dispose()
    End Sub

    ''' <summary>
    ''' Passes the trimmed voucher number twice, to the document and to the viewer's parameter
    ''' fields; pass must not be Nothing, since ToString on it throws.
    ''' </summary>
    Private Sub loadVoucher()
        Dim crParameterFields As New ParameterFields()
        Dim crParameterField As New ParameterField()
        Dim crParameterDiscreteValue As New ParameterDiscreteValue()

        crParameterField.Name = "VOUCHER"
        crParameterDiscreteValue.Value = Trim(voucher)
        crParameterField.CurrentValues.Add(crParameterDiscreteValue)
        crParameterFields.Add(crParameterField)

        CRSource.Load(Application.StartupPath.ToString & "\CR_Template\VOUCHER.rpt")
        ' crConnectionInfo is shared with loadCheque, and each load fills it again before applying
        ' it.
        With crConnectionInfo
            .ServerName = server
            .DatabaseName = db
            .UserID = user
            .Password = pass.ToString.Trim
        End With
        CRSource.Refresh()

        CrTables = CRSource.Database.Tables
        ' Every table in the template gets the same server, database and login, replacing what was
        ' saved with the report.
        For Each CrTable In CrTables
            crtableLogoninfo = CrTable.LogOnInfo
            crtableLogoninfo.ConnectionInfo = crConnectionInfo
            CrTable.ApplyLogOnInfo(crtableLogoninfo)

        Next

        CRSource.SetParameterValue("VOUCHER", Trim(voucher))
        CR.ReportSource = CRSource
        CR.ParameterFieldInfo = crParameterFields
        CR.Refresh()

    End Sub

    ''' <summary>
    ''' Same steps as loadVoucher, but for the cheque template shown in CRCheque.
    ''' </summary>
    Private Sub loadCheque()

        Dim crParameterFields As New ParameterFields()
        Dim crParameterField As New ParameterField()
        Dim crParameterDiscreteValue As New ParameterDiscreteValue()

        crParameterField.Name = "VOUCHER"
        crParameterDiscreteValue.Value = Trim(voucher)
        crParameterField.CurrentValues.Add(crParameterDiscreteValue)
        crParameterFields.Add(crParameterField)

        CRSource2.Load(Application.StartupPath.ToString & "\CR_Template\CHEQUE.rpt")
        With crConnectionInfo
            .ServerName = server
            .DatabaseName = db
            .UserID = user
            .Password = pass.ToString.Trim
        End With
        CRSource2.Refresh()
        CrTables = CRSource2.Database.Tables
        For Each CrTable In CrTables
            crtableLogoninfo = CrTable.LogOnInfo
            crtableLogoninfo.ConnectionInfo = crConnectionInfo
            CrTable.ApplyLogOnInfo(crtableLogoninfo)

        Next

        CRSource2.SetParameterValue("VOUCHER", Trim(voucher))
        CRCheque.ReportSource = CRSource2
        CRCheque.ParameterFieldInfo = crParameterFields
        CRCheque.Refresh()

    End Sub
    Dim CRSource As New ReportDocument
    Dim CRSource2 As New ReportDocument
    Private crtableLogoninfos As New TableLogOnInfos
    Private crtableLogoninfo As New TableLogOnInfo
    Private crConnectionInfo As New ConnectionInfo

    Dim CrTables As Tables
    Dim CrTable As Table


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If printVoucher() Then
        Else
            MsgBox("Error printing voucher", vbExclamation)
        End If

    End Sub

    Private Function printVoucher() As Boolean
        printVoucher = False
        Try
            ' StartPageN and EndPageN of 0 print every page; a failure shows the exception text
            ' here and returns False, so the caller adds its own message after it.
            CRSource.PrintToPrinter(Copies:=1, Collate:=False, StartPageN:=0, EndPageN:=0)
            printVoucher = True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)


        End Try


    End Function

    Private Function printCheque() As Boolean
        printCheque = False
        Try
            ' Same as printVoucher, for the cheque document.
            CRSource2.PrintToPrinter(Copies:=1, Collate:=False, StartPageN:=0, EndPageN:=0)
            printCheque = True
        Catch ex As Exception

            MsgBox(ex.Message.ToString)

        End Try



    End Function

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If printCheque() Then
        Else
            MsgBox("Error printing cheque.", vbExclamation)
        End If

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Both prints are tried before any check, so the cheque still prints when the voucher
        ' fails.
        Dim voucherPrint As Boolean = printVoucher()
        Dim chequePrint As Boolean = printCheque()


        ' Example: voucher fails and cheque succeeds gives False and True, which skips the
        ' both-failed branch and reports only the voucher.
        If voucherPrint And chequePrint Then
        Else
            If Not voucherPrint And Not chequePrint Then
                MsgBox("Error printing voucher and cheque", vbExclamation)
            Else
                If Not voucherPrint Then
                    MsgBox("Error printing voucher", vbExclamation)
                Else
                    MsgBox("Error printing cheque", vbExclamation)
                End If
            End If
        End If

    End Sub
End Class
