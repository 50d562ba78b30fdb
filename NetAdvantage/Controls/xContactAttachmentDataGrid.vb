Namespace Controls
    ''' <summary>
    ''' The grid of the xContactAttachment list: it loads a new xContactAttachmentDataSet through
    ''' the xContactAttachment adapter, all its rows or a page of them, or only the rows of
    ''' FillByAttachmentTypeID (AttachmentTypeID), FillByContactID (ContactID).
    ''' </summary>
    Public Class xContactAttachmentDataGrid
        Inherits Deklarit.Controls.DeklaritDataGrid

#Region " Fill parameters "

        ''' <summary>
        ''' Filter value for the "FillByAttachmentTypeID" fill method, 0 until set; FillData and
        ''' GetRecordCount both pass it, so the rows and their count agree.
        ''' </summary>
        Private m_FillByAttachmentTypeIDAttachmentTypeID As Long
        ''' <summary>
        ''' The AttachmentTypeID whose rows "FillByAttachmentTypeID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillByAttachmentTypeIDAttachmentTypeID() As Long
            Get
                Return m_FillByAttachmentTypeIDAttachmentTypeID
            End Get
            Set(ByVal Value As Long)
                m_FillByAttachmentTypeIDAttachmentTypeID = Value
            End Set
        End Property

        ''' <summary>
        ''' Read only when FillMethod is "FillByContactID"; the setter only stores the value, and
        ''' nothing in this class refills the grid when it changes.
        ''' </summary>
        Private m_FillByContactIDContactID As Long
        ''' <summary>
        ''' The ContactID whose rows "FillByContactID" loads.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Property FillByContactIDContactID() As Long
            Get
                Return m_FillByContactIDContactID
            End Get
            Set(ByVal Value As Long)
                m_FillByContactIDContactID = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' The empty typed set that FillData casts back to xContactAttachmentDataSet.
        ''' </summary>
        Protected Overrides Function CreateDataSet() As System.Data.DataSet
            Return New ZenlaRix.xContactAttachmentDataSet()
        End Function

        ''' <summary>
        ''' A negative maxRows loads every row of the fill method; otherwise maxRows rows from
        ''' startRow.
        ''' </summary>
        Protected Overrides Sub FillData(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer)
            ' Fetched from DataAdapterFactory on every call; no adapter is kept between fills.
            Dim adapterxContactAttachment As ZenlaRix.xContactAttachmentDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactAttachmentDataAdapter()
            ' Throws InvalidCastException if the passed DataSet is not an
            ' xContactAttachmentDataSet.
            Dim data As ZenlaRix.xContactAttachmentDataSet = CType(dataSet, ZenlaRix.xContactAttachmentDataSet)
            ' Only "FillByAttachmentTypeID" and "FillByContactID" filter; every other FillMethod
            ' value, empty included, loads all attachment rows.
            Select Case Me.FillMethod
                Case "FillByAttachmentTypeID"
                    ' maxRows -1 loads all rows of this AttachmentTypeID; maxRows 25 with startRow
                    ' 50 loads one page of up to 25 of them from row 50.
                    If maxRows < 0 Then
                        adapterxContactAttachment.FillByAttachmentTypeID(data, m_FillByAttachmentTypeIDAttachmentTypeID)
                    Else
                        adapterxContactAttachment.FillPageByAttachmentTypeID(data, m_FillByAttachmentTypeIDAttachmentTypeID, startRow, maxRows)
                    End If
                Case "FillByContactID"
                    If maxRows < 0 Then
                        adapterxContactAttachment.FillByContactID(data, m_FillByContactIDContactID)
                    Else
                        adapterxContactAttachment.FillPageByContactID(data, m_FillByContactIDContactID, startRow, maxRows)
                    End If
                ' Fallback when FillMethod names neither filter; both filter fields are ignored.
                Case Else
                    If maxRows < 0 Then
                        adapterxContactAttachment.Fill(data)
                    Else
                        adapterxContactAttachment.FillPage(data, startRow, maxRows)
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' Mirrors FillData's branch choice, so the paged grid counts the same rows it pages
        ''' through.
        ''' </summary>
        Protected Overrides Function GetRecordCount() As Integer
            Dim adapterxContactAttachment As ZenlaRix.xContactAttachmentDataAdapter = ZenlaRix.DataAdapterFactory.GetxContactAttachmentDataAdapter()
            ' Keep these case names identical to FillData's; a mismatch counts a different set of
            ' rows than the pages show.
            Select Case Me.FillMethod
                Case "FillByAttachmentTypeID"
                    Return adapterxContactAttachment.GetRecordCountByAttachmentTypeID(m_FillByAttachmentTypeIDAttachmentTypeID)
                Case "FillByContactID"
                    Return adapterxContactAttachment.GetRecordCountByContactID(m_FillByContactIDContactID)
                Case Else
                    ' Unfiltered total for the Case Else fill.
                    Return adapterxContactAttachment.GetRecordCount()
            End Select
        End Function

    End Class
End Namespace
