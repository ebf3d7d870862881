Imports System.Data.SqlClient
Imports System.IO
''' <summary>
''' The customer information sheet: one CIS row per customer reference number (txtNo), with the
''' owner, business, officers, suppliers, banks, signatories and their pictures. The CIS list
''' (CustomerInfoList) opens, starts and deletes sheets through the list bridge members.
''' </summary>
Partial Public Class frmCIS
    ''' <summary>
    ''' True for an unsaved sheet, so SaveCIS inserts and checks the number is unused; LoadCIS sets
    ''' it False so SaveCIS updates, and NewCIS sets it back.
    ''' </summary>
    Private isNew As Boolean = True

    ''' <summary>
    ''' Shared signature of clearImage, readImage and addImageParam, letting eachImage apply any of
    ''' them to all sixteen pictures; bytes is ByRef so an action can replace the form's byte field.
    ''' </summary>
    Private Delegate Sub ImageAction(ByVal column As String, ByVal pb As PictureBox, ByRef bytes As Byte())
    ''' <summary>
    ''' The row readImage reads from; LoadCIS sets it right before eachImage(readImage).
    ''' </summary>
    Private imageRow As DataRow

    ''' <summary>
    ''' The text columns of CIS and the box each is typed in.
    ''' </summary>
    Private Function textFields() As Dictionary(Of String, Control)
        ' NewCIS, LoadCIS and SaveCIS all walk this map, so a text column is added here once; each
        ' key must be a CIS column name, since SaveCIS uses it unchanged as parameter and column
        ' name. A new dictionary is built on each call.
        Return New Dictionary(Of String, Control) From {
            {"MULCODE", txtMulti}, {"BUSSNAME", txtBussName}, {"ADDRESS", txtBussAdd}, {"CONTACT", txtBusstelno},
            {"AREACODE", txtAreaCode}, {"BUSSTYPEID", cboType}, {"BUSSKIND", cboCategory},
            {"OWNERNAME", txtOName}, {"OWNERADD", txtOAdd}, {"OWNERTELNO", txtOwnerTelNo}, {"OWNEREMAIL", txtEadd},
            {"DTINO", txtDTI}, {"SECNO", txtSEC}, {"TIN", txtTIN}, {"APPNAME", txtAppName}, {"DESIGNATION", txtDesignation},
            {"SMCODE", txtSmCode}, {"TERMS", cboTerm}, {"REMARKS", txtRemark},
            {"KNAME1", txtKname1}, {"KDESIG1", txtDesig1}, {"KADD1", txtKAdd1},
            {"KNAME2", txtKname2}, {"KDESIG2", txtdesig2}, {"KADD2", txtKAdd2},
            {"KNAME3", txtKname3}, {"KDESIG3", txtdesig3}, {"KADD3", txtKAdd3},
            {"SNAME1", txtCname1}, {"SPERSON1", txtCPerson1}, {"SCONTACT1", txtSContact1},
            {"SNAME2", txtCname2}, {"SPERSON2", txtCPerson2}, {"SCONTACT2", txtSContact2},
            {"SNAME3", txtCname3}, {"SPERSON3", txtCPerson3}, {"SCONTACT3", txtSContact3},
            {"BANK1", txtBname1}, {"ACCNO1", txtACCno1}, {"BANK2", txtBname2}, {"ACCNO2", txtACCno2},
            {"PONAME1", txtPOName1}, {"PODESIG1", txtPODesig1}, {"POADD1", txtPOAdd1},
            {"PONAME2", txtPOName2}, {"PODESIG2", txtPODesig2}, {"POADD2", txtPOAdd2},
            {"RNAME1", txtRName1}, {"RDESIG1", txtRdesignation1}, {"RADD1", txtRAdd1},
            {"RNAME2", txtRname2}, {"RDESIG2", txtRdesignation2}, {"RADD2", txtRAdd2}}
    End Function

    ''' <summary>
    ''' Runs act on each picture column with its picture box and the field that holds its bytes.
    ''' </summary>
    Private Sub eachImage(ByVal act As ImageAction)
        ' The only pairing of picture column, box and byte field; Browse_Click pairs buttons with
        ' the same boxes and fields separately, so both must agree.
        act("OWNER_IMAGE", pbOwner, OwnerImage)
        act("OWNER_SIGN", pbOSign, ownerSign)
        act("STORE_IMAGE", pbStore, StoreImage)
        act("MAYOR_PERMIT_IMAGE", pbMayor, imageMayorPermit)
        act("DTI_IMAGE", pbDti, imageDti)
        act("KSIGN1", pbKSign1, KeySign1)
        act("KSIGN2", pbKSign2, KeySign2)
        act("KSIGN3", pbKSign3, KeySign3)
        act("BSIGNA1", pbBa1, BSigna1)
        act("BSIGNA2", pbBa2, BSigna2)
        act("BSIGNB1", pbBb1, BSignb1)
        act("BSIGNB2", pbBb2, BSignb2)
        act("POSIGN1", pbPOSign1, POSign1)
        act("POSIGN2", pbPOSign2, POSign2)
        act("RSIGN1", pbRSign1, RSign1)
        act("RSIGN2", pbRSign2, RSign2)
    End Sub

    ''' <summary>
    ''' column goes unused; it is there to fit ImageAction. Dropping the bytes makes the next save
    ''' write NULL for this picture.
    ''' </summary>
    Private Sub clearImage(ByVal column As String, ByVal pb As PictureBox, ByRef bytes As Byte())
        bytes = Nothing
        pb.Image = My.Resources.Resources.no_image
    End Sub

    Private Sub readImage(ByVal column As String, ByVal pb As PictureBox, ByRef bytes As Byte())
        ' Stored pictures are base64 text; text that does not decode to a picture raises an
        ' exception to the caller.
        If IsDBNull(imageRow(column)) Then
            clearImage(column, pb, bytes)
        Else
            setImage(pb, bytes, Convert.FromBase64String(imageRow(column)))
        End If
    End Sub

    ''' <summary>
    ''' Pictures are stored as base64 text.
    ''' </summary>
    Private Sub addImageParam(ByVal column As String, ByVal pb As PictureBox, ByRef bytes As Byte())
        ' The parameter is named after the column so SaveCIS can turn the name back into a column;
        ' a cleared picture is written as NULL.
        SQLCommand.Parameters.AddWithValue("@" & column, If(bytes Is Nothing, DBNull.Value, Convert.ToBase64String(bytes)))
    End Sub

    Private Sub setImage(ByVal pb As PictureBox, ByRef bytes As Byte(), ByVal data As Byte())
        ' The file's own bytes are kept, not re-encoded from the image, so a save stores exactly
        ' what was loaded; the stream stays open because the image reads from it.
        bytes = data
        pb.Image = Image.FromStream(New MemoryStream(data))
    End Sub

    ''' <summary>
    ''' Each Browse button loads a picture file into the picture box beside it.
    ''' </summary>
    Private Sub Browse_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button20.Click, Button21.Click, Button22.Click
        ' Cancelling the dialog leaves the picture as it is.
        Dim ofd As New OpenFileDialog With {.Filter = "Pictures (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"}
        If ofd.ShowDialog() <> DialogResult.OK Then Return
        Try
            Dim data As Byte() = File.ReadAllBytes(ofd.FileName)
            ' Exactly one of these tests matches the clicked button.
            If sender Is Button5 Then setImage(pbOwner, OwnerImage, data)
            If sender Is Button1 Then setImage(pbOSign, ownerSign, data)
            If sender Is Button20 Then setImage(pbStore, StoreImage, data)
            If sender Is Button21 Then setImage(pbMayor, imageMayorPermit, data)
            If sender Is Button22 Then setImage(pbDti, imageDti, data)
            If sender Is Button2 Then setImage(pbKSign1, KeySign1, data)
            If sender Is Button3 Then setImage(pbKSign2, KeySign2, data)
            If sender Is Button4 Then setImage(pbKSign3, KeySign3, data)
            If sender Is Button15 Then setImage(pbBa1, BSigna1, data)
            If sender Is Button18 Then setImage(pbBa2, BSigna2, data)
            If sender Is Button16 Then setImage(pbBb1, BSignb1, data)
            If sender Is Button17 Then setImage(pbBb2, BSignb2, data)
            If sender Is Button8 Then setImage(pbPOSign1, POSign1, data)
            If sender Is Button7 Then setImage(pbPOSign2, POSign2, data)
            If sender Is Button9 Then setImage(pbRSign1, RSign1, data)
            If sender Is Button6 Then setImage(pbRSign2, RSign2, data)
        Catch ex As Exception
            ' Unreadable files and non-picture files end here with a message.
            MsgBox("Unable to load the picture: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The terms list is bound before NewCIS, so the form opens on an empty sheet even when reading
    ''' terms fails.
    ''' </summary>
    Private Sub frmCIS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Try
            Dim dao As New BaseDao
            cboTerm.DataSource = dao.queryRawSql("SELECT CODE FROM TERMS ORDER BY CODE")
            cboTerm.DisplayMember = "CODE"
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        NewCIS()
    End Sub

    Sub NewCIS()
        For Each ctl As Control In textFields().Values
            ctl.Text = ""
        Next
        ' Every check box of the sheet, including the three not-applicable date boxes, starts
        ' unchecked.
        For Each cb As CheckBox In {cbMPermit, cbDTI, cbCInvoice, cbBStatement, cbCCorp, cbBIR, cbBussLocation, checkDeclaredAccount, cNABdate, cNADateOrg, cNADateApply}
            cb.Checked = False
        Next
        ' Pickers reset to today with not-applicable off, so an untouched new sheet saves today's
        ' dates.
        dateBDate.Value = Today
        dateOrg.Value = Today
        dateApp.Value = Today
        txtrCL.Text = ""
        txtACL.Text = ""
        For Each t As TextBox In {txtCuserID, txtCUserName, txtCdate, txtUserID, txtUserName, txtLdateModi}
            t.Text = ""
        Next
        ' All sixteen pictures show no_image and hold no bytes.
        eachImage(AddressOf clearImage)
        txtNo.Text = ""
        txtNo.Enabled = True
        isNew = True
        TabControl1.SelectedIndex = 0
        txtNo.Focus()
    End Sub

    ''' <summary>
    ''' Shows the sheet of the reference number; a number that has none leaves a new sheet.
    ''' </summary>
    Sub LoadCIS(ByVal custCode As String)
        ' A failure before any row is read is reported and leaves dt empty, which takes the
        ' not-found branch below.
        Dim dt As New DataTable
        Try
            OpenConn()
            SQLCommand = New SqlCommand("SELECT * FROM CIS WHERE CUSTCODE = @CUSTCODE", conn)
            SQLCommand.Parameters.AddWithValue("@CUSTCODE", custCode)
            DR = SQLCommand.ExecuteReader()
            dt.Load(DR)
            DR.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
        ' A number with no sheet gets a message and a cleared form, ready for a new entry.
        If dt.Rows.Count = 0 Then
            MsgBox("Unable to find record for Customer Information Sheet " & custCode, MsgBoxStyle.Exclamation)
            NewCIS()
            Return
        End If
        Dim row As DataRow = dt.Rows(0)
        ' The stored number replaces what was typed; at the end it is locked and isNew cleared, so
        ' the next save updates this sheet.
        txtNo.Text = row("CUSTCODE")
        For Each f As KeyValuePair(Of String, Control) In textFields()
            ' ToString turns NULL columns into empty text.
            f.Value.Text = row(f.Key).ToString
        Next
        txtrCL.Text = row("RECCL").ToString
        txtACL.Text = row("APPCL").ToString
        ' A NULL date checks its not-applicable box, which disables the picker through
        ' NotApplicable_CheckedChanged; a stored date goes to the picker.
        showDate(row("OWNER_BDATE"), dateBDate, cNABdate)
        showDate(row("DATE_ORG"), dateOrg, cNADateOrg)
        showDate(row("DATE_APPLY"), dateApp, cNADateApply)
        ' NULL reads as unchecked; AndAlso keeps DBNull from reaching the Boolean conversion.
        checkDeclaredAccount.Checked = Not IsDBNull(row("DECLARED_ACCOUNT")) AndAlso row("DECLARED_ACCOUNT")
        ' Document flags are stored as text '1' or '0'; anything other than '1', NULL included, is
        ' unchecked.
        cbMPermit.Checked = row("MPERMIT").ToString = "1"
        cbDTI.Checked = row("DTIREG").ToString = "1"
        cbCInvoice.Checked = row("CINVOICE").ToString = "1"
        cbBStatement.Checked = row("BSTATEMENT").ToString = "1"
        cbCCorp.Checked = row("CCORP").ToString = "1"
        cbBIR.Checked = row("BIR").ToString = "1"
        cbBussLocation.Checked = row("BUSSLOCATION").ToString = "1"
        ' readImage reads imageRow, so it must be set before eachImage runs.
        imageRow = row
        eachImage(AddressOf readImage)
        txtCuserID.Text = row("CUSERID").ToString
        txtCUserName.Text = row("CUSERNAME").ToString
        txtCdate.Text = row("CDATE").ToString
        txtUserID.Text = row("USERID").ToString
        txtUserName.Text = row("USERNAME").ToString
        txtLdateModi.Text = row("LDATEMODI").ToString
        ' A loaded sheet's number cannot be edited; NewCIS unlocks it.
        txtNo.Enabled = False
        isNew = False
    End Sub

    Private Sub showDate(ByVal value As Object, ByVal picker As DateTimePicker, ByVal notApplicable As CheckBox)
        notApplicable.Checked = IsDBNull(value)
        If Not IsDBNull(value) Then picker.Value = value
    End Sub

    Private Sub NotApplicable_CheckedChanged(sender As Object, e As EventArgs) Handles cNABdate.CheckedChanged, cNADateOrg.CheckedChanged, cNADateApply.CheckedChanged
        ' One handler serves the three boxes and sets all three pickers, each from its own box.
        dateBDate.Enabled = Not cNABdate.Checked
        dateOrg.Enabled = Not cNADateOrg.Checked
        dateApp.Enabled = Not cNADateApply.Checked
    End Sub

    Private Function dateValue(ByVal picker As DateTimePicker, ByVal notApplicable As CheckBox) As Object
        ' Checked saves NULL; otherwise only the date part is saved, dropping the picker's time of
        ' day.
        If notApplicable.Checked Then Return DBNull.Value
        Return picker.Value.Date
    End Function

    Private Function numberValue(ByVal t As TextBox) As Object
        ' Empty saves NULL. SaveCIS checks IsNumeric before this runs. Example: ' 1500 ' gives
        ' 1500.0.
        If t.Text.Trim = "" Then Return DBNull.Value
        Return CDbl(t.Text.Trim)
    End Function

    ''' <summary>
    ''' The reference number and business name are required, a new number must be unused, the
    ''' credit lines must be numbers, and a customer code may have only one sheet.
    ''' </summary>
    Sub SaveCIS()
        ' Each failure shows a message, focuses its box and stops before anything is written.
        Dim custCode As String = txtNo.Text.Trim
        If custCode = "" Then
            MsgBox("Customer Ref. # is required", MsgBoxStyle.Exclamation)
            txtNo.Focus()
            Return
        End If
        If txtBussName.Text.Trim = "" Then
            MsgBox("Business Name is required", MsgBoxStyle.Exclamation)
            txtBussName.Focus()
            Return
        End If
        If isNew AndAlso recordexist(custCode, "CIS", "CUSTCODE") Then
            MsgBox("Customer Ref. # " & custCode & " already exists", MsgBoxStyle.Exclamation)
            txtNo.Focus()
            Return
        End If
        ' Blank credit lines pass and are saved as NULL by numberValue.
        For Each t As TextBox In {txtrCL, txtACL}
            If t.Text.Trim <> "" AndAlso Not IsNumeric(t.Text.Trim) Then
                MsgBox("Credit line must be a number", MsgBoxStyle.Exclamation)
                t.Focus()
                Return
            End If
        Next
        ' getCISNumber's result blocks the save only when it names a sheet other than this one, so
        ' resaving a sheet keeps its customer code.
        If txtMulti.Text.Trim <> "" Then
            Dim cisNumber As String = New CISDao().getCISNumber(txtMulti.Text.Trim)
            If cisNumber <> "" AndAlso cisNumber <> custCode Then
                MsgBox("Customer code " & txtMulti.Text.Trim & " already has Customer Information Sheet # " & cisNumber, MsgBoxStyle.Exclamation)
                txtMulti.Focus()
                Return
            End If
        End If
        ' Each flag is kept as '1' or '0' in the form's fields, the same text LoadCIS reads back.
        MPermit = IIf(cbMPermit.Checked, "1", "0")
        DTIReg = IIf(cbDTI.Checked, "1", "0")
        CInvoice = IIf(cbCInvoice.Checked, "1", "0")
        BStatement = IIf(cbBStatement.Checked, "1", "0")
        CCorp = IIf(cbCCorp.Checked, "1", "0")
        BIR = IIf(cbBIR.Checked, "1", "0")
        BussLocation = IIf(cbBussLocation.Checked, "1", "0")

        ' Column name to value; insertion order sets the column order in the SQL built below, and
        ' each key must be unique or Add fails.
        Dim values As New Dictionary(Of String, Object)
        For Each f As KeyValuePair(Of String, Control) In textFields()
            values.Add(f.Key, f.Value.Text.Trim)
        Next
        values.Add("RECCL", numberValue(txtrCL))
        values.Add("APPCL", numberValue(txtACL))
        values.Add("OWNER_BDATE", dateValue(dateBDate, cNABdate))
        values.Add("DATE_ORG", dateValue(dateOrg, cNADateOrg))
        values.Add("DATE_APPLY", dateValue(dateApp, cNADateApply))
        ' A Boolean goes in as a bit value.
        values.Add("DECLARED_ACCOUNT", checkDeclaredAccount.Checked)
        values.Add("MPERMIT", MPermit)
        values.Add("DTIREG", DTIReg)
        values.Add("CINVOICE", CInvoice)
        values.Add("BSTATEMENT", BStatement)
        values.Add("CCORP", CCorp)
        values.Add("BIR", BIR)
        values.Add("BUSSLOCATION", BussLocation)
        Try
            OpenConn()
            SQLCommand = New SqlCommand("", conn)
            For Each v As KeyValuePair(Of String, Object) In values
                SQLCommand.Parameters.AddWithValue("@" & v.Key, v.Value)
            Next
            ' Picture parameters go in before cols is taken, so they become columns too.
            eachImage(AddressOf addImageParam)
            ' cols is taken before the key and user parameters are added, so those three appear
            ' only where the statements place them. Example: '@MULCODE' gives MULCODE.
            Dim cols As List(Of String) = SQLCommand.Parameters.Cast(Of SqlParameter).Select(Function(p) p.ParameterName.Substring(1)).ToList()
            SQLCommand.Parameters.AddWithValue("@CUSTCODE", custCode)
            SQLCommand.Parameters.AddWithValue("@USERID", UserId)
            SQLCommand.Parameters.AddWithValue("@USERNAME", UserName)
            ' An insert sets the creator columns and CDATE from the server clock; an update sets
            ' the modifier columns and LDATEMODI and leaves the creator ones as they were.
            If isNew Then
                SQLCommand.CommandText = "INSERT INTO CIS (CUSTCODE, " & String.Join(", ", cols) & ", CUSERID, CUSERNAME, CDATE) VALUES (@CUSTCODE, @" &
                    String.Join(", @", cols) & ", @USERID, @USERNAME, GETDATE())"
            Else
                ' Each column becomes 'C = @C', for example 'BUSSNAME = @BUSSNAME'; CUSTCODE
                ' appears only in WHERE.
                SQLCommand.CommandText = "UPDATE CIS SET " & String.Join(", ", cols.Select(Function(c) c & " = @" & c)) &
                    ", USERID = @USERID, USERNAME = @USERNAME, LDATEMODI = GETDATE() WHERE CUSTCODE = @CUSTCODE"
            End If
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Problem saving Customer Information Sheet: " & ex.Message, MsgBoxStyle.Exclamation)
            ' On failure the typed values stay on the form; Finally still closes the connection.
            Return
        Finally
            conn.Close()
        End Try
        MsgBox("Customer Information Sheet " & custCode & " saved.", MsgBoxStyle.Information)
        ' Reloading shows the stored audit fields and puts the form in update mode.
        LoadCIS(custCode)
    End Sub

    Sub DeleteCIS(ByVal custCode As String)
        ' An unknown number is reported before any confirmation is asked.
        If Not recordexist(custCode, "CIS", "CUSTCODE") Then
            MsgBox("Unable to find record for Customer Information Sheet " & custCode, MsgBoxStyle.Exclamation)
            Return
        End If
        If MsgBox("Are you sure to delete Customer Information Sheet # : " & custCode & "?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Return
        Try
            OpenConn()
            SQLCommand = New SqlCommand("DELETE FROM CIS WHERE CUSTCODE = @CUSTCODE", conn)
            SQLCommand.Parameters.AddWithValue("@CUSTCODE", custCode)
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Problem deleting Customer Information Sheet entry: " & ex.Message, MsgBoxStyle.Exclamation)
            Return
        Finally
            conn.Close()
        End Try
        MsgBox("Customer Information Sheet entry deleted.", MsgBoxStyle.Information)
        ' The form is cleared only when it shows the deleted sheet, so a list delete of another
        ' sheet leaves it alone.
        If Not isNew AndAlso txtNo.Text.Trim = custCode Then NewCIS()
    End Sub

    ''' <summary>
    ''' Shows the city and province of the area code in txtCity.
    ''' </summary>
    Public Sub LoadArea()
        txtCity.Text = lookup("SELECT CONCAT(CITY, ', ', PROVINCE) FROM AREACODE WHERE AREACODE = @CODE", txtAreaCode.Text.Trim)
    End Sub

    ''' <summary>
    ''' The agent name follows txtSmCode; an unknown code gives empty text.
    ''' </summary>
    Private Sub LoadAgent()
        txtSmName.Text = lookup("SELECT SMNAME FROM AGENT WHERE SMCODE = @CODE", txtSmCode.Text.Trim)
    End Sub

    Private Function lookup(ByVal sql As String, ByVal code As String) As String
        Try
            OpenConn()
            SQLCommand = New SqlCommand(sql, conn)
            SQLCommand.Parameters.AddWithValue("@CODE", code)
            ' ExecuteScalar gives Nothing when no row matches, and & "" turns that into empty
            ' text; Finally closes the connection after the value is computed.
            Return SQLCommand.ExecuteScalar() & ""
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Return ""
        Finally
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Each keystroke in the area code runs a query.
    ''' </summary>
    Private Sub txtAreaCode_TextChanged(sender As Object, e As EventArgs) Handles txtAreaCode.TextChanged
        LoadArea()
    End Sub

    Private Sub txtSmCode_TextChanged(sender As Object, e As EventArgs) Handles txtSmCode.TextChanged
        LoadAgent()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        SaveCIS()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        DeleteCIS(txtNo.Text.Trim)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        NewCIS()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Me.Close()
    End Sub

    Public Sub NewFromList() Implements ICrudListEntryBridge.NewFromList
        Me.Visible = True
        Me.BringToFront()
        NewCIS()
    End Sub

    Public Sub ViewFromList(keyValue As Object) Implements ICrudListEntryBridge.ViewFromList
        Me.Visible = True
        Me.BringToFront()
        ' keyValue is the CUSTCODE of the sheet to show; an unknown one gets the not-found message
        ' and an empty sheet.
        LoadCIS(keyValue.ToString)
    End Sub

    ''' <summary>
    ''' Works without showing the form.
    ''' </summary>
    Public Sub DeleteFromList(keyValue As Object) Implements ICrudListEntryBridge.DeleteFromList
        DeleteCIS(keyValue.ToString)
    End Sub
End Class
