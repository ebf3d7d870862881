''' <summary>
''' The customer entry form behind the Customer list (CutomerPartialList). Save, delete, new and
''' load go through AbstractCrud on CUSTOMER; the area and channel codes show their city/province
''' and channel name, and the area and channel search dialogs fill them through LoadArea and
''' LoadChannel.
''' </summary>
Public Class frmCustomer
    Implements ICrudData, ICrudListEntryBridge

    ''' <summary>
    ''' The single AbstractCrud that performs save, delete, new and load, using the table, fields
    ''' and controls this form describes.
    ''' </summary>
    Dim crudAction As New AbstractCrud

    Private Sub initComponents()
        ' The form is handed over as the ICrudData before initComponents runs, so crudAction can
        ' read the table, fields and control map while it sets up.
        crudAction.CrudData = Me
        crudAction.initComponents()
    End Sub

    Private Sub frmCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        initComponents()
    End Sub

    ''' <summary>
    ''' The table that crudAction reads and writes.
    ''' </summary>
    Public Function crudTableName() As String Implements ICrudData.crudTableName
        Return "CUSTOMER"
    End Function

    ''' <summary>
    ''' One CrudField for each column. The names here must match the keys of crudUIMap; the 16 names
    ''' in the two lists are the same. Only CUSTCODE takes three extra flags, and CUSTNAME, AREACODE
    ''' and CHNCODE take two.
    ''' </summary>
    Public Function crudFields() As List(Of CrudField) Implements ICrudData.crudFields
        Dim list As New List(Of CrudField)
        list.Add(New CrudField("CUSTCODE", "Customer Code", CrudField.CrudFieldType.TEXT, True, True, True))
        list.Add(New CrudField("CUSTNAME", "Customer Name", CrudField.CrudFieldType.TEXT, False, True))
        list.Add(New CrudField("ACCOUNTCODE", "Account Code", CrudField.CrudFieldType.TEXT))
        list.Add(New CrudField("ADDRESS1", "Address", CrudField.CrudFieldType.TEXT))
        list.Add(New CrudField("ADDRESS2", "Address 2", CrudField.CrudFieldType.TEXT))
        list.Add(New CrudField("CONTACT", "Contact", CrudField.CrudFieldType.TEXT))
        list.Add(New CrudField("AREACODE", "Area Code", CrudField.CrudFieldType.TEXT, False, True))
        list.Add(New CrudField("CHNCODE", "Channel", CrudField.CrudFieldType.TEXT, False, True))
        ' The agent and terms fields take their values from another table by key column and
        ' display column. They map to the cboAgent and cboTerms combo boxes.
        list.Add(New CrudField("SMCODE", "Agent", CrudField.CrudFieldType.REFERENCE) With {
            .ReferenceTable = "AGENT", .ReferenceColumn = "SMCODE", .ReferenceDisplayColumn = "SMNAME"})
        list.Add(New CrudField("TERMS", "Terms", CrudField.CrudFieldType.REFERENCE) With {
            .ReferenceTable = "TERMS", .ReferenceColumn = "CODE", .ReferenceDisplayColumn = "DESCRIPTION"})
        ' The discount, PS and credit line fields are numeric doubles. DECLARED_ACCOUNT below is a
        ' BOOL and maps to a check box.
        list.Add(New CrudField("DISC1", "Discount 1", CrudField.CrudFieldType.NUM_DOUBLE))
        list.Add(New CrudField("DISC2", "Discount 2", CrudField.CrudFieldType.NUM_DOUBLE))
        list.Add(New CrudField("DISC3", "Discount 3", CrudField.CrudFieldType.NUM_DOUBLE))
        list.Add(New CrudField("PS", "PS", CrudField.CrudFieldType.NUM_DOUBLE))
        list.Add(New CrudField("CREDITLINE", "Credit Line", CrudField.CrudFieldType.NUM_DOUBLE))
        list.Add(New CrudField("DECLARED_ACCOUNT", "Declared Account", CrudField.CrudFieldType.BOOL))
        Return list
    End Function

    ''' <summary>
    ''' Maps each column name to the control that shows it. Dictionary.Add throws on a repeated key,
    ''' so each column may appear only once.
    ''' </summary>
    Public Function crudUIMap() As Dictionary(Of String, Control) Implements ICrudData.crudUIMap
        Dim map As New Dictionary(Of String, Control)
        map.Add("CUSTCODE", txtCustCode)
        map.Add("CUSTNAME", txtCustName)
        map.Add("ACCOUNTCODE", txtAccountCode)
        map.Add("ADDRESS1", txtAddress1)
        map.Add("ADDRESS2", txtAddress2)
        map.Add("CONTACT", txtContact)
        map.Add("AREACODE", txtAreaCode)
        map.Add("CHNCODE", txtChannel)
        map.Add("SMCODE", cboAgent)
        map.Add("TERMS", cboTerms)
        map.Add("DISC1", txtDisc1)
        map.Add("DISC2", txtDisc2)
        map.Add("DISC3", txtDisc3)
        map.Add("PS", txtPS)
        map.Add("CREDITLINE", txtCreditLine)
        map.Add("DECLARED_ACCOUNT", checkDeclared)
        Return map
    End Function

    ''' <summary>
    ''' The area and channel codes must be ones the area and channel tables hold.
    ''' </summary>
    Public Function crudExtendedValidation() As Boolean Implements ICrudData.crudExtendedValidation
        ' The code is matched trimmed but not uppercased. The area is checked first, so when both
        ' codes are wrong only the area is reported and focused.
        If Not recordexist(txtAreaCode.Text.Trim, "AREACODE", "AREACODE") Then
            MsgBox("Area code " & txtAreaCode.Text.Trim & " not found", MsgBoxStyle.Exclamation)
            txtAreaCode.Focus()
            Return False
        End If
        If Not recordexist(txtChannel.Text.Trim, "CHANNEL", "CHNCODE") Then
            MsgBox("Channel " & txtChannel.Text.Trim & " not found", MsgBoxStyle.Exclamation)
            txtChannel.Focus()
            Return False
        End If
        ' Reached only when both codes are found.
        Return True
    End Function

    ''' <summary>
    ''' CUSTOMER has no archive column, so Delete removes the customer.
    ''' </summary>
    Public Function crudArchivedLabel() As Label Implements ICrudData.crudArchivedLabel
        Return Nothing
    End Function

    ''' <summary>
    ''' Shows the city and province of the area code in txtCity (blank when the code is unknown).
    ''' </summary>
    Public Sub LoadArea()
        ' Runs on every change of the area code, including each typed character and values set by
        ' the search dialog.
        Dim dt As DataTable = lookup("SELECT CITY, PROVINCE FROM AREACODE WHERE AREACODE = @CODE", txtAreaCode.Text.Trim)
        ' Only the first row is used, giving text such as "CITY, PROVINCE". No row, or a failed
        ' query, leaves the box blank.
        txtCity.Text = If(dt.Rows.Count > 0, dt.Rows(0)("CITY").ToString & ", " & dt.Rows(0)("PROVINCE").ToString, "")
    End Sub

    Public Sub LoadChannel()
        Dim dt As DataTable = lookup("SELECT CHNNAME FROM CHANNEL WHERE CHNCODE = @CODE", txtChannel.Text.Trim)
        txtChannelName.Text = If(dt.Rows.Count > 0, dt.Rows(0)("CHNNAME").ToString, "")
    End Sub

    Private Function lookup(ByVal sql As String, ByVal code As String) As DataTable
        Dim dt As New DataTable
        Try
            OpenConn()
            Dim command As New SqlClient.SqlCommand(sql, conn)
            command.Parameters.AddWithValue("@CODE", code)
            Dim adapter As New SqlClient.SqlDataAdapter(command)
            adapter.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Every change to the area code, typed or set, refreshes the city and province.
    ''' </summary>
    Private Sub txtAreaCode_TextChanged(sender As Object, e As EventArgs) Handles txtAreaCode.TextChanged
        LoadArea()
    End Sub

    ''' <summary>
    ''' Every change to the channel code, typed or set, refreshes the channel name.
    ''' </summary>
    Private Sub txtChannel_TextChanged(sender As Object, e As EventArgs) Handles txtChannel.TextChanged
        LoadChannel()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Save, delete and new are all carried out by crudAction.
        crudAction.save()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        crudAction.delete()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        crudAction.newEntry()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Public Sub NewFromList() Implements ICrudListEntryBridge.NewFromList
        ' Called by the customer list: shows and raises this form, then clears it for a new
        ' customer.
        Me.Visible = True
        Me.BringToFront()
        crudAction.newEntry()
    End Sub

    Public Sub ViewFromList(keyValue As Object) Implements ICrudListEntryBridge.ViewFromList
        Me.Visible = True
        Me.BringToFront()
        ' Loads the customer whose key the list passes into the mapped controls.
        crudAction.loadDataModel(keyValue)
    End Sub

    Public Sub DeleteFromList(keyValue As Object) Implements ICrudListEntryBridge.DeleteFromList
        ' The list can delete without this form ever being loaded, so crudAction is linked to the
        ' form first. The form is not shown.
        initComponents()
        crudAction.delete(keyValue)
    End Sub
End Class
