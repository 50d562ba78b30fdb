' Form controller for a single company record: its dataset is held in State under
' "InstanceDataSet", DoUpdate saves it through an adapter from DataAdapterFactory, and the form
' definition comes from the activated work item. One Select/Show pair serves the company-type
' lookup, returning either a row picked from a modal list or the loaded company type if its form
' closes with OK. Three New/View pairs open asset types, addresses and contacts for a given row,
' either as an add-mode form or as a browse list filled by "FillByCompanyID". Each method
' terminates its child work item and re-activates this one.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    Public Class xCompaniesController
        Inherits FormControllerBase
#Region " State: properties typed for use by this Controller "

        ''' <summary>
        ''' Backed by State rather than a field; the getter throws InvalidCastException if another
        ''' type sits under the key.
        ''' </summary>
        Public Property DataSet() As ZenlaRix.xCompaniesDataSet
            Get
                Return DirectCast(Me.State("InstanceDataSet"), ZenlaRix.xCompaniesDataSet)
            End Get
            Set(ByVal Value As ZenlaRix.xCompaniesDataSet)
                Me.State("InstanceDataSet") = Value
            End Set
        End Property

#End Region

#Region " Activated WorkItem typed for use by this Controller "

        Public ReadOnly Property xCompaniesWorkItem() As xCompaniesWorkItem
            Get
                Return DirectCast(Me.WorkItem, xCompaniesWorkItem)
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Passes the whole State dataset to a newly fetched adapter, so DataSet must be set first.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            Dim adapterInstance As ZenlaRix.xCompaniesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCompaniesDataAdapter
            adapterInstance.Update(Me.DataSet)
        End Sub

#Region " Exist data elsewhere, accessed by this Controller and the SmartPart "

        Public ReadOnly Property xCompaniesFormDefinition() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return Me.xCompaniesWorkItem.xCompanies
            End Get
        End Property

#End Region

#Region " Must be publicly callable: receives requests from SmartParts in this WorkItem "

        ''' <summary>
        ''' Passes True so the modal list returns the picked row, which becomes the result;
        ''' fillMethod and fillByRow decide how the list is filled.
        ''' </summary>
        Public Function SelectxCompanyTypesCompanyTypeID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxCompanyTypesSelectionList As xCompanyTypesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xCompanyTypesSelectionListWorkItem)
            SelectxCompanyTypesCompanyTypeID = workItemxCompanyTypesSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxCompanyTypesSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Loads the company type whose "CompanyTypeID" is in fillByRow, e.g. 3, into a new child
        ''' form; returns its first root row on OK, otherwise Nothing.
        ''' </summary>
        Public Function ShowxCompanyTypesCompanyTypeID(ByVal fillByRow As DataRow) As DataRow
            Dim workItemxCompanyTypes As xCompanyTypesWorkItem = Me.WorkItem.Items.AddNew(Of xCompanyTypesWorkItem)
            Dim adapterxCompanyTypes As ZenlaRix.xCompanyTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCompanyTypesDataAdapter
            adapterxCompanyTypes.Fill(workItemxCompanyTypes.DataSet, CType(fillByRow("CompanyTypeID"), Long))
            ShowxCompanyTypesCompanyTypeID = Nothing
            If workItemxCompanyTypes.RootForm.Show(DeklaritMode.FullMode, fillByRow) = DialogResult.OK Then
                ShowxCompanyTypesCompanyTypeID = DataSetUtil.GetRootTable(workItemxCompanyTypes.DataSet).Rows(0)
            End If
            workItemxCompanyTypes.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Opens an add-mode asset-type form with the caller's row; the child ends as soon as Show
        ''' returns.
        ''' </summary>
        Public Sub NeweaAssetType(ByVal row As DataRow)
            Dim workItemNew As eaAssetTypeWorkItem = Me.WorkItem.Items.AddNew(Of eaAssetTypeWorkItem)
            workItemNew.RootForm.Show(DeklaritMode.AddMode, row)
            workItemNew.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Passes False and ignores the result, so the list only browses asset types filled through
        ''' "FillByCompanyID" from the row.
        ''' </summary>
        Public Sub VieweaAssetType(ByVal row As DataRow)
            Dim workItemSelect As eaAssetTypeSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of eaAssetTypeSelectionListWorkItem)
            workItemSelect.ShowModal(False, "FillByCompanyID", row)
            workItemSelect.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Same add-mode pattern for a new address, given the caller's row.
        ''' </summary>
        Public Sub NewxAddresses(ByVal row As DataRow)
            Dim workItemNew As xAddressesWorkItem = Me.WorkItem.Items.AddNew(Of xAddressesWorkItem)
            workItemNew.RootForm.Show(DeklaritMode.AddMode, row)
            workItemNew.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Browse-only address list filled through "FillByCompanyID"; the result is ignored.
        ''' </summary>
        Public Sub ViewxAddresses(ByVal row As DataRow)
            Dim workItemSelect As xAddressesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xAddressesSelectionListWorkItem)
            workItemSelect.ShowModal(False, "FillByCompanyID", row)
            workItemSelect.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Same add-mode pattern for a new contact, given the caller's row.
        ''' </summary>
        Public Sub NewxContacts(ByVal row As DataRow)
            Dim workItemNew As xContactsWorkItem = Me.WorkItem.Items.AddNew(Of xContactsWorkItem)
            workItemNew.RootForm.Show(DeklaritMode.AddMode, row)
            workItemNew.Terminate()
            Me.WorkItem.Activate()
        End Sub

        ''' <summary>
        ''' Browse-only contact list filled through "FillByCompanyID"; the result is ignored.
        ''' </summary>
        Public Sub ViewxContacts(ByVal row As DataRow)
            Dim workItemSelect As xContactsSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xContactsSelectionListWorkItem)
            workItemSelect.ShowModal(False, "FillByCompanyID", row)
            workItemSelect.Terminate()
            Me.WorkItem.Activate()
        End Sub

#End Region


    End Class
End Namespace
