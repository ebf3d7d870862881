''' <summary>
''' Sets a DataGridView's non-public DoubleBuffered property to True through reflection, which cuts
''' flicker when the grid repaints.
''' </summary>
Public Class UIUtil
    Public Shared Sub MakeGridViewDoubleBuffered(dgv As System.Windows.Forms.DataGridView)
        Dim dgvType As Type = dgv.[GetType]
        Dim pi As System.Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        pi.SetValue(dgv, True, Nothing)
    End Sub

    Public Sub populateCombo(combo As ComboBox, dt As DataTable, key As String, display As String)

    End Sub
End Class
