Partial Public Class frmProduct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per instance, before the form is first shown. The parent window and transfer
    ''' controls are therefore in place before the user sees the screen.
    ''' </summary>
    Private Sub frmProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' frmMain is the Visual Basic default instance of the main form, so this screen opens
        ' inside that window rather than as a separate top-level window.
        Me.MdiParent = frmMain
        ' Runs after the parent is assigned, so it executes with the form already placed inside
        ' the main window.
        initializedTransferCompoment()
    End Sub
End Class
