' Lets the user pick a supplier code and a stock type, then shows an inventory report for that
' supplier in the Crystal Reports viewer CR. On load, both combo boxes are filled from the
' database through the shared connection, command and reader. The report button checks both
' choices against their tables, picks a template by stock type and calls Generate. Generate loads
' the template, passes the supplier as SPCODE and points every report table at the shared server
' and login. Closing the form detaches the viewer, then closes and disposes the document.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient


Public Class frmInventoryreportSP
    Private CParam As New ParameterField
    Private CParams As New ParameterFields
    Private CVal As New ParameterDiscreteValue
    Private CDoc As New ReportDocument
    Private crtableLogoninfos As New TableLogOnInfos
    Private crtableLogoninfo As New TableLogOnInfo
    Private crConnectionInfo As New ConnectionInfo
    Private CrTables As Tables
    Private CrTable As Table

    Private Sub frmInventoryreportSP_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.MdiParent = frmMain
        FormatViewer(CR)
        LoadSP()
        LoadType()
    End Sub

    Private Sub frmInventoryreportSP_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The viewer is detached first, so it no longer refers to the document that is closed and
        ' disposed next.
        CR.ReportSource = Nothing
        CDoc.Close()
        CDoc.Dispose()
    End Sub

    Private Sub LoadSP()
        Try
            OpenConn()
            SQLCommand = New SqlCommand("select * from supplier order by spcode", conn)
            DR = SQLCommand.ExecuteReader
            cboSup.Items.Clear()
            If DR.HasRows Then
                Do While DR.Read
                    ' Codes are stored upper-cased and trimmed, the same form later used for
                    ' validation and for the SPCODE parameter.
                    cboSup.Items.Add(DR.Item("spcode").ToString.ToUpper.Trim)
                Loop
            Else
                ' The placeholder is only set as text, not added as an item.
                cboSup.Text = "No Record Found"
            End If
            DR.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :LoadSP", MsgBoxStyle.Exclamation)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Public Sub Generate(ByVal crfile As String)
        Try
            With CParam
                .Name = "SPCODE"
            End With
            With CVal
                .Value = cboSup.Text.ToString.ToUpper.Trim
            End With
            ' The same field, value and collection objects serve every Generate call, so clearing
            ' them keeps an earlier supplier or a duplicate SPCODE entry from lingering.
            CParam.CurrentValues.Clear()
            CParam.CurrentValues.Add(CVal)
            CParams.Clear()
            CParams.Add(CParam)
            ' crfile begins with a backslash, as in "\CR_Template\INVENTORY_GOOD_PERSP.rpt", so
            ' plain concatenation with StartupPath yields a full path.
            CDoc.Load(Application.StartupPath.ToString & crfile)
            With crConnectionInfo
                .ServerName = server
                .DatabaseName = db
                .UserID = user
                .Password = pass.ToString.Trim
            End With

            CDoc.Refresh()
            CrTables = CDoc.Database.Tables
            ' Each table gets the shared server, database and login, so the report reads from the
            ' configured database.
            For Each CrTable In CrTables
                crtableLogoninfo = CrTable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crConnectionInfo
                CrTable.ApplyLogOnInfo(crtableLogoninfo)
            Next
            CR.ReportSource = CDoc
            ' The parameter goes to the viewer, which supplies SPCODE when it refreshes the
            ' report.
            CR.ParameterFieldInfo = CParams
            CR.Refresh()
        Catch ex As Exception
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.Message.ToString & " " & ex.InnerException.Message.ToString)
            Else
                MsgBox(ex.Message.ToString)
            End If
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim rptfile As String
        ' The combo text is checked, not a selected item, so a typed value must also match a table
        ' row.
        If recordexist(cboSup.Text.ToString.ToUpper.Trim, "Supplier", "spcode") = False Then
            MsgBox("Supplier code not found", MsgBoxStyle.Exclamation)
        ElseIf recordexist(cboType.Text.ToString.ToUpper.Trim, "STOCKTYPE", "TEXT") = False Then
            MsgBox("Supplier code not found", MsgBoxStyle.Exclamation)
        Else
            ' Only "GOOD", in the same upper-cased and trimmed form as the existence check, picks
            ' the good template; every other stock type gets the bad one.
            If cboType.Text.ToString.ToUpper.Trim = "GOOD" Then
                rptfile = "\CR_Template\INVENTORY_GOOD_PERSP.rpt"
            Else
                rptfile = "\CR_Template\INVENTORY_BAD_PERSP.rpt"
            End If
            Generate(rptfile)
        End If
    End Sub

    Private Sub LoadType()
        Try
            OpenConn()
            ' Ordering by idno keeps the types in table order rather than alphabetical order.
            SQLCommand = New SqlCommand("select * from stocktype order by idno", conn)
            DR = SQLCommand.ExecuteReader
            cboType.Items.Clear()
            If DR.HasRows Then
                Do While DR.Read
                    cboType.Items.Add(DR.Item("text").ToString.ToUpper.Trim)
                Loop
            Else
                cboType.Text = "No Record Found"
            End If
            DR.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " :LoadSP", MsgBoxStyle.Exclamation)
        Finally
            conn.Close()
        End Try
    End Sub
End Class
