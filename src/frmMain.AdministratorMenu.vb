Imports SyvaNex.clsCollector
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports SyvaNex.connect
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens an administration window chosen by the clicked tree node's caption. The Select Case
    ''' matches e.Node.Text against fixed captions, so renaming a node in Tree4 disconnects it from
    ''' its window. There is no Case Else, so a node whose text matches no caption, such as a
    ''' grouping parent, does nothing. Most entries show a window modelessly: they set Visible on
    ''' the form's default instance and then call BringToFront, so a window that is already open is
    ''' raised rather than opened a second time. Three entries first ask Access for permission, and
    ''' Inventory Adjustment checks a separate permission and opens a modal dialog.
    ''' </summary>
    Private Sub Tree4_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tree4.NodeMouseClick
        Select Case e.Node.Text
            Case "Object Registration"
                ' Access receives the current user id as a string, an entry code and an action,
                ' and the window opens only when it returns True. On False the click is silently
                ' ignored, with no message to the user.
                If Access(UserId.ToString(), "10003", "list") = True Then
                    frmObjectView.Visible = True
                    frmObjectView.BringToFront()
                End If
            Case "Group Template"
                ' Same gate as Object Registration, with entry code 10004, so a user can be
                ' allowed one of these windows and denied the other.
                If Access(UserId.ToString(), "10004", "list") = True Then
                    frmGroupview.Visible = True
                    frmGroupview.BringToFront()
                End If
            Case "User"
                If Access(UserId.ToString(), "10001", "LIST") = True Then
                    frmUserView.Visible = True
                    frmUserView.BringToFront()
                End If
            ' From here to Main Menus and System Settings, no entry checks Access or any other
            ' permission, so any user who can click these nodes opens the windows.
            Case "Fix Data"
                frmFixData.Visible = True
                frmFixData.BringToFront()
            Case "Transfer Data"
                frmTransfer.Visible = True
                frmTransfer.BringToFront()
            Case "Reference No"
                frmSetup.Visible = True
                frmSetup.BringToFront()

            Case "Inventory Schedule"
                ' The With block has the same effect as the explicit Visible and BringToFront
                ' calls used above; both forms are used in this handler.
                With frmInventorySchedule
                    .Visible = True
                    .BringToFront()
                End With
            Case "Company"
                With frmCompanyList
                    .Visible = True
                    .BringToFront()
                End With
            Case "Per Agent"
                With frmSaleAgent
                    .Visible = True
                    .BringToFront()
                End With
            Case "Per SKU"
                With frmSaleSKU
                    .Visible = True
                    .BringToFront()
                End With
            Case "Per Supplier"
                With frmSaleSupplier
                    .Visible = True
                    .BringToFront()
                End With
            Case "Per Company"
                With frmSaleCompany
                    .Visible = True
                    .BringToFront()
                End With
            Case "Export Data"
                With frmExportData
                    .Visible = True
                    .BringToFront()
                End With
            Case "Import Data"
                With frmImportData
                    .Visible = True
                    .BringToFront()
                End With

            Case "Manual Update"
                With frmManualInvoice
                    .Visible = True
                    .BringToFront()
                End With
            Case "Flat File"
                With frmDMFlatfile
                    .Visible = True
                    .BringToFront()
                End With
            Case "DW Flat File"
                With frmFlatFile
                    .Visible = True
                    .BringToFront()
                End With
            Case "DW CM Flat"
                With frmCMFlat
                    .Visible = True
                    .BringToFront()
                End With

            Case "Bulk Delete"
                With frmBulkDelete
                    .Visible = True
                    .BringToFront()
                End With

            Case "Product Password"
                With frmPasswordChange
                    .Visible = True
                    .BringToFront()
                End With
            Case "Reports"
                ' Reports is used as it stands, without the frm prefix that the other window names
                ' carry.
                With Reports
                    .Visible = True
                    .BringToFront()
                End With
            Case "Report List"
                With frmReportList
                    .Visible = True
                    .BringToFront()
                End With


            Case "Main Menus"
                With frmMainMenu
                    .Visible = True
                    .BringToFront()
                End With
            Case "System Settings"
                With frmSystemSetup
                    .Visible = True
                    .BringToFront()
                End With
            Case "Inventory Adjustment"
                ' This permission comes from userDao.canAdjustInvoice rather than from Access.
                ' ShowDialog opens the window modally, so this handler does not return until the
                ' dialog is closed. Unlike the Access gates, a refusal here tells the user why
                ' with a warning box.
                If userDao.canAdjustInvoice() Then
                    frmInventoryAdjustment.ShowDialog()
                Else
                    MsgBox("Sorry, you don't have permission to adjust inventory.",
                                   MsgBoxStyle.Exclamation)
                End If

        End Select
    End Sub

End Class
