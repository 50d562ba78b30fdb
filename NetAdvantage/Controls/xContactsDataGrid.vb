Namespace Controls
    ''' <summary>
    ''' The grid of the xContacts list: it loads a new xContactsDataSet through the xContacts
    ''' adapter, all its rows or a page of them, or only the rows of FillByCompanyID (CompanyID),
    ''' FillByDepartmentID (DepartmentID), FillBySalutationID (SalutationID).
    ''' </summary>
    Public Class xContactsDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Fill parameters "

        ''' <summary>
        ''' CompanyID filter, 0 until set, read only under "FillByCompanyID" by both FillData and
        ''' GetRecordCount.
        ''' </summary>
        Private m_FillByCompanyIDCompanyID As Long
        ''' <summary>
        ''' The CompanyID whose rows "FillByCompanyID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillByCompanyIDCompanyID() As Long
            Get
                Return m_FillByCompanyIDCompanyID
            End Get
            Set(ByVal Value As Long)
                m_FillByCompanyIDCompanyID = Value
            End Set
        End Property

        ''' <summary>
        ''' DepartmentID filter for "FillByDepartmentID"; its value stays when another fill method
        ''' is chosen, so switching back reuses it.
        ''' </summary>
        Private m_FillByDepartmentIDDepartmentID As Long
        ''' <summary>
        ''' The DepartmentID whose rows "FillByDepartmentID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillByDepartmentIDDepartmentID() As Long
            Get
                Return m_FillByDepartmentIDDepartmentID
            End Get
            Set(ByVal Value As Long)
                m_FillByDepartmentIDDepartmentID = Value
            End Set
        End Property

        ''' <summary>
        ''' SalutationID filter, used only under "FillBySalutationID".
        ''' </summary>
        Private m_FillBySalutationIDSalutationID As Long
        ''' <summary>
        ''' The SalutationID whose rows "FillBySalutationID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillBySalutationIDSalutationID() As Long
            Get
                Return m_FillBySalutationIDSalutationID
            End Get
            Set(ByVal Value As Long)
                m_FillBySalutationIDSalutationID = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' New empty xContactsDataSet; FillData relies on receiving this type back.
        ''' </summary>
        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xContactsDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            ' Taken from DataAdapterFactory on each call.
            Dim adapterxContacts As ZenlaRix.xContactsDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactsDataAdapter()
            ' Any DataSet that is not an xContactsDataSet throws InvalidCastException here.
            Dim data As ZenlaRix.xContactsDataSet = CType(dataSet, ZenlaRix.xContactsDataSet)
            ' Three fill methods filter the contacts; any other FillMethod value, empty included,
            ' reaches Case Else and reads all contacts.
            Select Case Me.FillMethod
                Case "FillByCompanyID"
                    ' A negative maxRows means a full load of this company's contacts; zero or
                    ' more means one page, so maxRows 0 still takes the paged call.
                    If maxRows < 0 Then
                        adapterxContacts.FillByCompanyID(data, m_FillByCompanyIDCompanyID)
                    Else
                        adapterxContacts.FillPageByCompanyID(data, m_FillByCompanyIDCompanyID, startRow, maxRows)
                    End If
                Case "FillByDepartmentID"
                    If maxRows < 0 Then
                        adapterxContacts.FillByDepartmentID(data, m_FillByDepartmentIDDepartmentID)
                    Else
                        ' For example, startRow 0 and maxRows 15 requests the first page of up to
                        ' 15 contacts of this DepartmentID.
                        adapterxContacts.FillPageByDepartmentID(data, m_FillByDepartmentIDDepartmentID, startRow, maxRows)
                    End If
                Case "FillBySalutationID"
                    If maxRows < 0 Then
                        adapterxContacts.FillBySalutationID(data, m_FillBySalutationIDSalutationID)
                    Else
                        adapterxContacts.FillPageBySalutationID(data, m_FillBySalutationIDSalutationID, startRow, maxRows)
                    End If
                ' No filter field is read here.
                Case Else
                    If maxRows < 0 Then
                        adapterxContacts.Fill(data)
                    Else
                        adapterxContacts.FillPage(data, startRow, maxRows)
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' Picks the same query family as FillData so the count matches the rows being paged; with
        ''' FillMethod "FillBySalutationID" and a SalutationID set, it counts only that salutation's
        ''' contacts.
        ''' </summary>
        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxContacts As ZenlaRix.xContactsDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactsDataAdapter()
            ' Its case names must stay identical to those in FillData, or the count and the pages
            ' would describe different row sets.
            Select Case Me.FillMethod
                Case "FillByCompanyID"
                    Return adapterxContacts.GetRecordCountByCompanyID(m_FillByCompanyIDCompanyID)
                Case "FillByDepartmentID"
                    Return adapterxContacts.GetRecordCountByDepartmentID(m_FillByDepartmentIDDepartmentID)
                Case "FillBySalutationID"
                    Return adapterxContacts.GetRecordCountBySalutationID(m_FillBySalutationIDSalutationID)
                Case Else
                    ' Total of all contacts, paired with Fill and FillPage in FillData's Case
                    ' Else.
                    Return adapterxContacts.GetRecordCount()
            End Select
        End Function

    End Class
End Namespace
