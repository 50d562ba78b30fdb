Namespace Controls
    ''' <summary>
    ''' The grid of the xAddresses list: it loads a new xAddressesDataSet through the xAddresses
    ''' adapter, all its rows or a page of them, or only the rows of FillByAddressTypeID
    ''' (AddressTypeID), FillByCompanyID (CompanyID), FillByCountryID (CountryID), FillByPostcodeID
    ''' (PostcodeID), FillByStateID (StateID), FillBySuburbID (SuburbID).
    ''' </summary>
    Public Class xAddressesDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Fill parameters "

        ''' <summary>
        ''' Holds the AddressTypeID filter; as an uninitialized Long it starts at 0, and FillData
        ''' and GetRecordCount read it only while FillMethod is "FillByAddressTypeID".
        ''' </summary>
        Private m_FillByAddressTypeIDAddressTypeID As Long
        ''' <summary>
        ''' The AddressTypeID whose rows "FillByAddressTypeID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillByAddressTypeIDAddressTypeID() As Long
            Get
                Return m_FillByAddressTypeIDAddressTypeID
            End Get
            Set(ByVal Value As Long)
                m_FillByAddressTypeIDAddressTypeID = Value
            End Set
        End Property

        ''' <summary>
        ''' Read only under the "FillByCompanyID" fill method, both for the rows and for their
        ''' count; it stays 0 until set.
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
        ''' Same pattern for CountryID: 0 by default, used only when FillMethod is
        ''' "FillByCountryID".
        ''' </summary>
        Private m_FillByCountryIDCountryID As Long
        ''' <summary>
        ''' The CountryID whose rows "FillByCountryID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillByCountryIDCountryID() As Long
            Get
                Return m_FillByCountryIDCountryID
            End Get
            Set(ByVal Value As Long)
                m_FillByCountryIDCountryID = Value
            End Set
        End Property

        ''' <summary>
        ''' Used only by the FillByPostcodeID branches of FillData and GetRecordCount.
        ''' </summary>
        Private m_FillByPostcodeIDPostcodeID As Long
        ''' <summary>
        ''' The PostcodeID whose rows "FillByPostcodeID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillByPostcodeIDPostcodeID() As Long
            Get
                Return m_FillByPostcodeIDPostcodeID
            End Get
            Set(ByVal Value As Long)
                m_FillByPostcodeIDPostcodeID = Value
            End Set
        End Property

        ''' <summary>
        ''' Used only by the FillByStateID branches of FillData and GetRecordCount.
        ''' </summary>
        Private m_FillByStateIDStateID As Long
        ''' <summary>
        ''' The StateID whose rows "FillByStateID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillByStateIDStateID() As Long
            Get
                Return m_FillByStateIDStateID
            End Get
            Set(ByVal Value As Long)
                m_FillByStateIDStateID = Value
            End Set
        End Property

        ''' <summary>
        ''' Like the other filter fields, it keeps its value when FillMethod changes, so switching
        ''' back to "FillBySuburbID" reuses the last SuburbID set.
        ''' </summary>
        Private m_FillBySuburbIDSuburbID As Long
        ''' <summary>
        ''' The SuburbID whose rows "FillBySuburbID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillBySuburbIDSuburbID() As Long
            Get
                Return m_FillBySuburbIDSuburbID
            End Get
            Set(ByVal Value As Long)
                m_FillBySuburbIDSuburbID = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Returns a new, empty xAddressesDataSet; FillData casts its dataSet argument to this same
        ''' type, so the two must stay in step.
        ''' </summary>
        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xAddressesDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            ' The adapter is taken from DataAdapterFactory on each call rather than kept in a
            ' field.
            Dim adapterxAddresses As ZenlaRix.xAddressesDataAdapter = ZenlaRix.DataAdapterFactory.GetxAddressesDataAdapter()
            ' The cast succeeds when dataSet is an xAddressesDataSet, such as the one
            ' CreateDataSet returns; any other DataSet type raises InvalidCastException here,
            ' before any fill runs.
            Dim data As ZenlaRix.xAddressesDataSet = CType(dataSet, ZenlaRix.xAddressesDataSet)
            ' FillMethod picks which adapter query runs by comparison with the literal names
            ' below; any other value, including an empty or unset one, falls through to Case Else
            ' and loads unfiltered rows.
            Select Case Me.FillMethod
                Case "FillByAddressTypeID"
                    ' Each branch splits the same way: a negative maxRows, for example -1, loads
                    ' every matching row, while 0 or more takes the paged call, so maxRows 0 is a
                    ' page of size 0 rather than a full load.
                    If maxRows < 0 Then
                        adapterxAddresses.FillByAddressTypeID(data, m_FillByAddressTypeIDAddressTypeID)
                    Else
                        ' For example, startRow 20 and maxRows 10 asks the adapter for up to 10
                        ' rows of this AddressTypeID from row 20.
                        adapterxAddresses.FillPageByAddressTypeID(data, m_FillByAddressTypeIDAddressTypeID, startRow, maxRows)
                    End If
                Case "FillByCompanyID"
                    If maxRows < 0 Then
                        adapterxAddresses.FillByCompanyID(data, m_FillByCompanyIDCompanyID)
                    Else
                        adapterxAddresses.FillPageByCompanyID(data, m_FillByCompanyIDCompanyID, startRow, maxRows)
                    End If
                Case "FillByCountryID"
                    If maxRows < 0 Then
                        adapterxAddresses.FillByCountryID(data, m_FillByCountryIDCountryID)
                    Else
                        adapterxAddresses.FillPageByCountryID(data, m_FillByCountryIDCountryID, startRow, maxRows)
                    End If
                Case "FillByPostcodeID"
                    If maxRows < 0 Then
                        adapterxAddresses.FillByPostcodeID(data, m_FillByPostcodeIDPostcodeID)
                    Else
                        adapterxAddresses.FillPageByPostcodeID(data, m_FillByPostcodeIDPostcodeID, startRow, maxRows)
                    End If
                Case "FillByStateID"
                    If maxRows < 0 Then
                        adapterxAddresses.FillByStateID(data, m_FillByStateIDStateID)
                    Else
                        adapterxAddresses.FillPageByStateID(data, m_FillByStateIDStateID, startRow, maxRows)
                    End If
                Case "FillBySuburbID"
                    If maxRows < 0 Then
                        adapterxAddresses.FillBySuburbID(data, m_FillBySuburbIDSuburbID)
                    Else
                        adapterxAddresses.FillPageBySuburbID(data, m_FillBySuburbIDSuburbID, startRow, maxRows)
                    End If
                ' Reached for any FillMethod not named above; the whole xAddresses list is read,
                ' and no filter field is used.
                Case Else
                    If maxRows < 0 Then
                        adapterxAddresses.Fill(data)
                    Else
                        adapterxAddresses.FillPage(data, startRow, maxRows)
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' Returns the total the paged grid counts against; it must take the same branch as
        ''' FillData so the count covers the same filtered rows the pages come from.
        ''' </summary>
        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxAddresses As ZenlaRix.xAddressesDataAdapter = ZenlaRix.DataAdapterFactory.GetxAddressesDataAdapter()
            ' The case names here repeat those in FillData; a fill method added to one Select and
            ' not the other would page through filtered rows while counting all of them, or the
            ' reverse.
            Select Case Me.FillMethod
                Case "FillByAddressTypeID"
                    Return adapterxAddresses.GetRecordCountByAddressTypeID(m_FillByAddressTypeIDAddressTypeID)
                Case "FillByCompanyID"
                    Return adapterxAddresses.GetRecordCountByCompanyID(m_FillByCompanyIDCompanyID)
                Case "FillByCountryID"
                    Return adapterxAddresses.GetRecordCountByCountryID(m_FillByCountryIDCountryID)
                Case "FillByPostcodeID"
                    Return adapterxAddresses.GetRecordCountByPostcodeID(m_FillByPostcodeIDPostcodeID)
                Case "FillByStateID"
                    Return adapterxAddresses.GetRecordCountByStateID(m_FillByStateIDStateID)
                Case "FillBySuburbID"
                    Return adapterxAddresses.GetRecordCountBySuburbID(m_FillBySuburbIDSuburbID)
                Case Else
                    ' Unfiltered count, matching the Fill and FillPage calls in FillData's Case
                    ' Else.
                    Return adapterxAddresses.GetRecordCount()
            End Select
        End Function

    End Class
End Namespace
