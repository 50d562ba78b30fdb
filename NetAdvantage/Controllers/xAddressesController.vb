' Form controller for a single address record. Its dataset lives in the controller's State under
' "InstanceDataSet" and DoUpdate saves it through an adapter from DataAdapterFactory. The public
' functions serve the address form's lookups in pairs: each Select function opens a modal
' selection list and returns the row the user picked, and each Show function loads one referenced
' record by key into a fresh child form and returns that record only if the form closes with OK.
' Every one of them adds a child work item, terminates it after use and then calls Activate on
' this controller's work item.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Controllers
Imports NetAdvantage.WorkItems

Namespace Controllers
    Public Class xAddressesController
        Inherits FormControllerBase
#Region " State: properties typed for use by this Controller "

        ''' <summary>
        ''' Backed by State rather than a field, so code sharing this controller's State sees the
        ''' same dataset; a non-matching type under the key makes the getter throw
        ''' InvalidCastException.
        ''' </summary>
        Public Property DataSet() As ZenlaRix.xAddressesDataSet
            Get
                Return DirectCast(Me.State("InstanceDataSet"), ZenlaRix.xAddressesDataSet)
            End Get
            Set(ByVal Value As ZenlaRix.xAddressesDataSet)
                Me.State("InstanceDataSet") = Value
            End Set
        End Property

#End Region

#Region " Activated WorkItem typed for use by this Controller "

        Public ReadOnly Property xAddressesWorkItem() As xAddressesWorkItem
            Get
                Return DirectCast(Me.WorkItem, xAddressesWorkItem)
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Hands the whole State dataset to a freshly fetched adapter, so DataSet must be set
        ''' before this is called.
        ''' </summary>
        Public Overrides Sub DoUpdate()
            Dim adapterInstance As ZenlaRix.xAddressesDataAdapter = ZenlaRix.DataAdapterFactory.GetxAddressesDataAdapter
            adapterInstance.Update(Me.DataSet)
        End Sub

#Region " Exist data elsewhere, accessed by this Controller and the SmartPart "

        ''' <summary>
        ''' Exposes the form definition held by the activated work item, which must be an
        ''' xAddressesWorkItem or the cast throws.
        ''' </summary>
        Public ReadOnly Property xAddressesFormDefinition() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return Me.xAddressesWorkItem.xAddresses
            End Get
        End Property

#End Region

#Region " Must be publicly callable: receives requests from SmartParts in this WorkItem "

        ''' <summary>
        ''' True asks the list to return a selection; fillMethod and fillByRow are passed straight
        ''' through to choose how the list is filled, and whatever ShowModal returns becomes the
        ''' result, assigned through the function name before the child is terminated.
        ''' </summary>
        Public Function SelectxAddressTypesAddressTypeID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxAddressTypesSelectionList As xAddressTypesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xAddressTypesSelectionListWorkItem)
            SelectxAddressTypesAddressTypeID = workItemxAddressTypesSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxAddressTypesSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Example: if fillByRow("AddressTypeID") holds 7, the adapter fills the child's dataset
        ''' with record 7, the form opens in full mode, and on OK the first row of the root table is
        ''' returned. The key column must exist in fillByRow and hold a value convertible to Long; a
        ''' DBNull there makes CType throw before any form opens.
        ''' </summary>
        Public Function ShowxAddressTypesAddressTypeID(ByVal fillByRow As DataRow) As DataRow
            Dim workItemxAddressTypes As xAddressTypesWorkItem = Me.WorkItem.Items.AddNew(Of xAddressTypesWorkItem)
            Dim adapterxAddressTypes As ZenlaRix.xAddressTypesDataAdapter = ZenlaRix.DataAdapterFactory.GetxAddressTypesDataAdapter
            adapterxAddressTypes.Fill(workItemxAddressTypes.DataSet, CType(fillByRow("AddressTypeID"), Long))
            ' Result stays Nothing unless the form closes with OK.
            ShowxAddressTypesAddressTypeID = Nothing
            If workItemxAddressTypes.RootForm.Show(DeklaritMode.FullMode, fillByRow) = DialogResult.OK Then
                ' Rows(0) needs the root table to hold at least one row when the form returns OK.
                ShowxAddressTypesAddressTypeID = DataSetUtil.GetRootTable(workItemxAddressTypes.DataSet).Rows(0)
            End If
            workItemxAddressTypes.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Same select pattern as the address-type lookup, here for suburbs: the row returned by
        ''' ShowModal is the result.
        ''' </summary>
        Public Function SelectxSuburbsSuburbID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxSuburbsSelectionList As xSuburbsSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xSuburbsSelectionListWorkItem)
            SelectxSuburbsSuburbID = workItemxSuburbsSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxSuburbsSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Same load-and-show pattern keyed on "SuburbID": the suburb named by fillByRow is loaded,
        ''' and its row comes back only on OK, else Nothing.
        ''' </summary>
        Public Function ShowxSuburbsSuburbID(ByVal fillByRow As DataRow) As DataRow
            Dim workItemxSuburbs As xSuburbsWorkItem = Me.WorkItem.Items.AddNew(Of xSuburbsWorkItem)
            Dim adapterxSuburbs As ZenlaRix.xSuburbsDataAdapter = ZenlaRix.DataAdapterFactory.GetxSuburbsDataAdapter
            adapterxSuburbs.Fill(workItemxSuburbs.DataSet, CType(fillByRow("SuburbID"), Long))
            ShowxSuburbsSuburbID = Nothing
            If workItemxSuburbs.RootForm.Show(DeklaritMode.FullMode, fillByRow) = DialogResult.OK Then
                ShowxSuburbsSuburbID = DataSetUtil.GetRootTable(workItemxSuburbs.DataSet).Rows(0)
            End If
            workItemxSuburbs.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Select pattern for states; the result is whatever the modal list returns.
        ''' </summary>
        Public Function SelectxStatesStateID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxStatesSelectionList As xStatesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xStatesSelectionListWorkItem)
            SelectxStatesStateID = workItemxStatesSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxStatesSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Load-and-show pattern keyed on "StateID"; returns the state's first root row on OK,
        ''' otherwise Nothing.
        ''' </summary>
        Public Function ShowxStatesStateID(ByVal fillByRow As DataRow) As DataRow
            Dim workItemxStates As xStatesWorkItem = Me.WorkItem.Items.AddNew(Of xStatesWorkItem)
            Dim adapterxStates As ZenlaRix.xStatesDataAdapter = ZenlaRix.DataAdapterFactory.GetxStatesDataAdapter
            adapterxStates.Fill(workItemxStates.DataSet, CType(fillByRow("StateID"), Long))
            ShowxStatesStateID = Nothing
            If workItemxStates.RootForm.Show(DeklaritMode.FullMode, fillByRow) = DialogResult.OK Then
                ShowxStatesStateID = DataSetUtil.GetRootTable(workItemxStates.DataSet).Rows(0)
            End If
            workItemxStates.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Select pattern for postcodes; the result is whatever the modal list returns.
        ''' </summary>
        Public Function SelectxPostcodesPostcodeID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxPostcodesSelectionList As xPostcodesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xPostcodesSelectionListWorkItem)
            SelectxPostcodesPostcodeID = workItemxPostcodesSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxPostcodesSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Load-and-show pattern keyed on "PostcodeID"; returns the postcode's first root row on
        ''' OK, otherwise Nothing.
        ''' </summary>
        Public Function ShowxPostcodesPostcodeID(ByVal fillByRow As DataRow) As DataRow
            Dim workItemxPostcodes As xPostcodesWorkItem = Me.WorkItem.Items.AddNew(Of xPostcodesWorkItem)
            Dim adapterxPostcodes As ZenlaRix.xPostcodesDataAdapter = ZenlaRix.DataAdapterFactory.GetxPostcodesDataAdapter
            adapterxPostcodes.Fill(workItemxPostcodes.DataSet, CType(fillByRow("PostcodeID"), Long))
            ShowxPostcodesPostcodeID = Nothing
            If workItemxPostcodes.RootForm.Show(DeklaritMode.FullMode, fillByRow) = DialogResult.OK Then
                ShowxPostcodesPostcodeID = DataSetUtil.GetRootTable(workItemxPostcodes.DataSet).Rows(0)
            End If
            workItemxPostcodes.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Select pattern for countries; the result is whatever the modal list returns.
        ''' </summary>
        Public Function SelectxCountriesCountryID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxCountriesSelectionList As xCountriesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xCountriesSelectionListWorkItem)
            SelectxCountriesCountryID = workItemxCountriesSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxCountriesSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Load-and-show pattern keyed on "CountryID"; returns the country's first root row on OK,
        ''' otherwise Nothing.
        ''' </summary>
        Public Function ShowxCountriesCountryID(ByVal fillByRow As DataRow) As DataRow
            Dim workItemxCountries As xCountriesWorkItem = Me.WorkItem.Items.AddNew(Of xCountriesWorkItem)
            Dim adapterxCountries As ZenlaRix.xCountriesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCountriesDataAdapter
            adapterxCountries.Fill(workItemxCountries.DataSet, CType(fillByRow("CountryID"), Long))
            ShowxCountriesCountryID = Nothing
            If workItemxCountries.RootForm.Show(DeklaritMode.FullMode, fillByRow) = DialogResult.OK Then
                ShowxCountriesCountryID = DataSetUtil.GetRootTable(workItemxCountries.DataSet).Rows(0)
            End If
            workItemxCountries.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Select pattern for companies; the result is whatever the modal list returns.
        ''' </summary>
        Public Function SelectxCompaniesCompanyID(ByVal fillMethod As String, ByVal fillByRow As DataRow) As DataRow
            Dim workItemxCompaniesSelectionList As xCompaniesSelectionListWorkItem = Me.WorkItem.Items.AddNew(Of xCompaniesSelectionListWorkItem)
            SelectxCompaniesCompanyID = workItemxCompaniesSelectionList.ShowModal(True, fillMethod, fillByRow)
            workItemxCompaniesSelectionList.Terminate()
            Me.WorkItem.Activate()
        End Function

        ''' <summary>
        ''' Load-and-show pattern keyed on "CompanyID"; returns the company's first root row on OK,
        ''' otherwise Nothing.
        ''' </summary>
        Public Function ShowxCompaniesCompanyID(ByVal fillByRow As DataRow) As DataRow
            Dim workItemxCompanies As xCompaniesWorkItem = Me.WorkItem.Items.AddNew(Of xCompaniesWorkItem)
            Dim adapterxCompanies As ZenlaRix.xCompaniesDataAdapter = ZenlaRix.DataAdapterFactory.GetxCompaniesDataAdapter
            adapterxCompanies.Fill(workItemxCompanies.DataSet, CType(fillByRow("CompanyID"), Long))
            ShowxCompaniesCompanyID = Nothing
            If workItemxCompanies.RootForm.Show(DeklaritMode.FullMode, fillByRow) = DialogResult.OK Then
                ShowxCompaniesCompanyID = DataSetUtil.GetRootTable(workItemxCompanies.DataSet).Rows(0)
            End If
            workItemxCompanies.Terminate()
            Me.WorkItem.Activate()
        End Function

#End Region


    End Class
End Namespace
