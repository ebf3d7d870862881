''' <summary>
''' Lazily builds and caches a single instance of each MDI child screen, holding each in a shared
''' field so that repeated requests return the same open window. Each getter creates its form on
''' first use and parents it to frmMain. It then binds the form to a view ID, either through a fresh
''' BaseViewDaoImpl plus an action object or through a list delegate, and returns the cached
''' instance. removeReference clears a cache field by that same view ID, after which the next getter
''' call builds a new form, so the ID literals in the getters and in removeReference must stay
''' identical.
''' </summary>
Public Class ViewFactory

    ''' <summary>
    ''' Cache fields for the FrmBaseView screens. Nothing means the screen has not been built yet or
    ''' its reference was released through removeReference.
    ''' </summary>
    Private Shared remittanceView As FrmBaseView
    Private Shared laodSummaryView As FrmBaseView
    Private Shared disbursementView As FrmBaseView
    Private Shared depositView As FrmBaseView
    Private Shared checkView As FrmBaseView
    Private Shared creditView As FrmBaseView
    Private Shared debitView As FrmBaseView

    Private Shared stockCheckView As FrmBaseView


    ''' <summary>
    ''' Cache fields for the GenericListView screens, which are configured through setDelegate
    ''' rather than a DAO and action pair.
    ''' </summary>
    Private Shared chartAccountClassView As GenericListView
    Private Shared chartAccountTypeView As GenericListView
    Private Shared chartAccountView As GenericListView
    Private Shared personnelView As GenericListView
    Private Shared customerInformationView As GenericListView
    Private Shared customerListView As GenericListView
    Private Shared inventoryMonitorView As GenericListView

    ''' <summary>
    ''' Credit and debit share InvoiceAdjustmentsAction but use distinct IDs, INV_ADJ_1 and
    ''' INV_ADJ_2, and separate fields. Both forms can therefore exist at once, and each is released
    ''' independently.
    ''' </summary>
    Public Shared Function getCreditView() As FrmBaseView
        If creditView Is Nothing Then
            creditView = New FrmBaseView
            ' frmMain refers to the main form's default instance, so every cached view in this
            ' class opens as a child of that one MDI parent.
            creditView.MdiParent = frmMain
            creditView.setViewDao("INV_ADJ_1", New BaseViewDaoImpl)
            creditView.setAction(New InvoiceAdjustmentsAction)
        End If
        Return creditView
    End Function
    Public Shared Function getDebitView() As FrmBaseView
        If debitView Is Nothing Then
            debitView = New FrmBaseView
            debitView.MdiParent = frmMain
            debitView.setViewDao("INV_ADJ_2", New BaseViewDaoImpl)
            debitView.setAction(New InvoiceAdjustmentsAction)
        End If
        Return debitView
    End Function

    Public Shared Function getRemittanceView() As FrmBaseView
        If remittanceView Is Nothing Then
            remittanceView = New FrmBaseView
            remittanceView.MdiParent = frmMain
            remittanceView.setViewDao("REMIT001", New BaseViewDaoImpl)
            remittanceView.setAction(New RemittanceAction)
        End If
        Return remittanceView
    End Function
    Public Shared Function getLoadingSummaryView() As FrmBaseView
        If laodSummaryView Is Nothing Then
            laodSummaryView = New FrmBaseView
            laodSummaryView.MdiParent = frmMain
            laodSummaryView.setViewDao("LS001", New BaseViewDaoImpl)
            laodSummaryView.setAction(New LoadingSummaryAction)
        End If
        Return laodSummaryView
    End Function

    Public Shared Function getDisbursementView() As FrmBaseView
        If disbursementView Is Nothing Then
            disbursementView = New FrmBaseView
            disbursementView.MdiParent = frmMain
            disbursementView.setViewDao("ACCT001", New BaseViewDaoImpl)
            disbursementView.setAction(New DisbursementAction)
        End If
        Return disbursementView
    End Function

    Public Shared Function getDepositView() As FrmBaseView
        If depositView Is Nothing Then
            depositView = New FrmBaseView
            depositView.MdiParent = frmMain
            depositView.setViewDao("CASH001", New BaseViewDaoImpl)
            depositView.setAction(New DepositListAction)
        End If
        Return depositView
    End Function

    ''' <summary>
    ''' Unlike the other FrmBaseView getters, this one makes no setAction call, so the form receives
    ''' only the CASH002 view DAO.
    ''' </summary>
    Public Shared Function getCheckView() As FrmBaseView
        If checkView Is Nothing Then
            checkView = New FrmBaseView
            checkView.MdiParent = frmMain
            checkView.setViewDao("CASH002", New BaseViewDaoImpl)
        End If
        Return checkView
    End Function

    Public Shared Function getStockCheckView() As FrmBaseView
        If stockCheckView Is Nothing Then
            stockCheckView = New FrmBaseView
            stockCheckView.MdiParent = frmMain
            stockCheckView.setViewDao("SCH001", New BaseViewDaoImpl)
            stockCheckView.setAction(New StockCheckAction)
        End If
        Return stockCheckView
    End Function


    ''' <summary>
    ''' setDelegate takes the list implementation and a view ID. That ID is the key removeReference
    ''' matches to drop this cached form.
    ''' </summary>
    Public Shared Function getChartAccountClassView() As GenericListView
        If chartAccountClassView Is Nothing Then
            chartAccountClassView = New GenericListView()
            chartAccountClassView.MdiParent = frmMain
            chartAccountClassView.setDelegate(New ChartAccountClassList, "CHART_ACCOUNT_CLASS")
        End If
        Return chartAccountClassView
    End Function

    Public Shared Function getChartAccountTypeView() As GenericListView
        If chartAccountTypeView Is Nothing Then
            chartAccountTypeView = New GenericListView()
            chartAccountTypeView.MdiParent = frmMain
            chartAccountTypeView.setDelegate(New ChartAccountTypeList, "CHART_ACCOUNT_TYPE")
        End If
        Return chartAccountTypeView
    End Function

    Public Shared Function getChartAccountView() As GenericListView
        If chartAccountView Is Nothing Then
            chartAccountView = New GenericListView()
            chartAccountView.MdiParent = frmMain
            chartAccountView.setDelegate(New ChartAccountList, "CHART_ACCOUNT")
        End If
        Return chartAccountView
    End Function

    Public Shared Function getPersonnelView() As GenericListView
        If personnelView Is Nothing Then
            personnelView = New GenericListView()
            personnelView.MdiParent = frmMain
            personnelView.setDelegate(New PersonnelList, "WAREHOUSE_PERSONNEL")
        End If
        Return personnelView
    End Function

    Public Shared Function getInventoryMonitorView() As GenericListView
        If inventoryMonitorView Is Nothing Then
            inventoryMonitorView = New GenericListView()
            inventoryMonitorView.MdiParent = frmMain
            inventoryMonitorView.setDelegate(New InventoryMonitorList, "INVENTORY_MONITOR")
        End If
        Return inventoryMonitorView
    End Function

    Public Shared Function getCustomerInformationView() As GenericListView
        If customerInformationView Is Nothing Then
            customerInformationView = New GenericListView()
            customerInformationView.MdiParent = frmMain
            customerInformationView.setDelegate(New CustomerInfoList, "CUSTOMER_INFORMATION")
        End If
        Return customerInformationView
    End Function


    ''' <summary>
    ''' Keyed as CUSTOMER. Because removeReference tests whole-string equality, this key never
    ''' collides with CUSTOMER_INFORMATION.
    ''' </summary>
    Public Shared Function getCustomerListView() As GenericListView
        If customerListView Is Nothing Then
            customerListView = New GenericListView()
            customerListView.MdiParent = frmMain
            customerListView.setDelegate(New CutomerPartialList, "CUSTOMER")
        End If
        Return customerListView
    End Function

    ''' <summary>
    ''' Sets the cached field whose view ID equals viewID to Nothing, so the next getter call
    ''' rebuilds that form. Only the reference is dropped; this method neither closes nor disposes
    ''' the form. Each branch tests full equality, so CHART_ACCOUNT never matches
    ''' CHART_ACCOUNT_CLASS whatever the branch order. A viewID that is unrecognised or Nothing
    ''' matches no branch and changes nothing.
    ''' </summary>
    Public Shared Sub removeReference(ByVal viewID As String)
        ' Passing True makes String.Compare ignore case. For example, "cash001" compares equal to
        ' "CASH001", returns 0 and clears depositView.
        If String.Compare("REMIT001", viewID, True) = 0 Then
            remittanceView = Nothing
        ElseIf String.Compare("LS001", viewID, True) = 0 Then
            laodSummaryView = Nothing
        ElseIf String.Compare("ACCT001", viewID, True) = 0 Then
            disbursementView = Nothing
        ElseIf String.Compare("CASH001", viewID, True) = 0 Then
            depositView = Nothing
        ElseIf String.Compare("CASH002", viewID, True) = 0 Then
            checkView = Nothing

        ElseIf String.Compare("CHART_ACCOUNT_CLASS", viewID, True) = 0 Then
            chartAccountClassView = Nothing
        ElseIf String.Compare("CHART_ACCOUNT_TYPE", viewID, True) = 0 Then
            chartAccountTypeView = Nothing
        ElseIf String.Compare("CHART_ACCOUNT", viewID, True) = 0 Then
            chartAccountView = Nothing
        ElseIf String.Compare("WAREHOUSE_PERSONNEL", viewID, True) = 0 Then
            personnelView = Nothing
        ElseIf String.Compare("INVENTORY_MONITOR", viewID, True) = 0 Then
            inventoryMonitorView = Nothing
        ElseIf String.Compare("CUSTOMER_INFORMATION", viewID, True) = 0 Then
            customerInformationView = Nothing
        ElseIf String.Compare("CUSTOMER", viewID, True) = 0 Then
            customerListView = Nothing
        ElseIf String.Compare("INV_ADJ_1", viewID, True) = 0 Then
            creditView = Nothing
        ElseIf String.Compare("INV_ADJ_2", viewID, True) = 0 Then
            debitView = Nothing
        ElseIf String.Compare("SCH001", viewID, True) = 0 Then
            stockCheckView = Nothing
        End If
    End Sub

End Class
