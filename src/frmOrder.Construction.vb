Partial Public Class frmOrder
    Inherits Form
    Implements BarcodeHandlerCallback

    'Required by the Windows Form Designer

    Private mode As String = "All"
    Private personnelDao As PersonnelDao = New PersonnelDao
    Private barcodeProcessor As BarodeProcessor = New BarodeProcessor

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer adds none, so it is checked before disposing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
