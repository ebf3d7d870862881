Friend Class BTransferData
    Private m_TrasferableItem As ITransferableItem

    Public Sub New()
    End Sub

    Public Sub setTranferableItem(trasferableItem As ITransferableItem)
        m_TrasferableItem = trasferableItem
    End Sub

    Public Function GetTranferableItem() As Object
        Return m_TrasferableItem
    End Function

    ''' <summary>
    ''' Returns False when the table cannot be written, including a table with no name, which
    ''' DataTable.WriteXml rejects.
    ''' </summary>
    Public Function runSerialize(fname As String) As Boolean
        Dim dt As DataTable = m_TrasferableItem.getDataTable()
        Try
            dt.WriteXml(fname)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Any read failure, including a file with no table in it, shows the message and yields an
    ''' empty table.
    ''' </summary>
    Public Function runDeSerialize(fname As String) As DataTable
        Dim _DataSet As New DataSet
        Dim _DataTable As DataTable
        Try
            _DataSet.ReadXml(fname)
            _DataTable = _DataSet.Tables.Item(0)

        Catch ex As Exception
            _DataTable = New DataTable
            MsgBox(ex.Message.ToString)
        End Try
        Return _DataTable
    End Function
End Class
