' Stand-in for the generator vendor's data runtime: the reader that a command gives back. It
' wraps the SQLite reader and reads each column as the type asked for (SQLite keeps integers as
' 64 bits, identities too, where SQL Server gives Int32 counts and decimal identities). Without
' an inner reader it is empty (a statement whose error the command's mask took).
Imports Mono.Data.Sqlite

Namespace Deklarit.Data

    Public Class ResultReader
        Implements IDataReader

        Private ReadOnly m_Inner As IDataReader
        Private m_Closed As Boolean

        Public Sub New(ByVal inner As IDataReader)
            m_Inner = inner
        End Sub

        Friend Shared Function ToDateTime(ByVal value As Object) As DateTime
            If TypeOf value Is DateTime Then Return CDate(value)
            If TypeOf value Is String Then Return DateTime.Parse(CStr(value), Globalization.CultureInfo.InvariantCulture)
            Return Convert.ToDateTime(value, Globalization.CultureInfo.InvariantCulture)
        End Function

        Public ReadOnly Property Depth() As Integer Implements IDataReader.Depth
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property IsClosed() As Boolean Implements IDataReader.IsClosed
            Get
                Return m_Closed OrElse m_Inner Is Nothing OrElse m_Inner.IsClosed
            End Get
        End Property

        Public ReadOnly Property RecordsAffected() As Integer Implements IDataReader.RecordsAffected
            Get
                If m_Inner Is Nothing Then Return 0
                Return m_Inner.RecordsAffected
            End Get
        End Property

        Public ReadOnly Property FieldCount() As Integer Implements IDataRecord.FieldCount
            Get
                If m_Inner Is Nothing Then Return 0
                Return m_Inner.FieldCount
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object Implements IDataRecord.Item
            Get
                Return GetValue(i)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object Implements IDataRecord.Item
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Sub Close() Implements IDataReader.Close
            m_Closed = True
            If m_Inner IsNot Nothing Then m_Inner.Close()
        End Sub

        Public Function GetSchemaTable() As DataTable Implements IDataReader.GetSchemaTable
            If m_Inner Is Nothing Then Return Nothing
            Return m_Inner.GetSchemaTable()
        End Function

        Public Function NextResult() As Boolean Implements IDataReader.NextResult
            If m_Inner Is Nothing Then Return False
            Return m_Inner.NextResult()
        End Function

        Public Function Read() As Boolean Implements IDataReader.Read
            If m_Inner Is Nothing OrElse m_Closed Then Return False
            Return m_Inner.Read()
        End Function

        Public Function GetName(ByVal i As Integer) As String Implements IDataRecord.GetName
            Return m_Inner.GetName(i)
        End Function

        Public Function GetDataTypeName(ByVal i As Integer) As String Implements IDataRecord.GetDataTypeName
            Return m_Inner.GetDataTypeName(i)
        End Function

        Public Function GetFieldType(ByVal i As Integer) As Type Implements IDataRecord.GetFieldType
            Return m_Inner.GetFieldType(i)
        End Function

        Public Function GetValue(ByVal i As Integer) As Object Implements IDataRecord.GetValue
            If m_Inner Is Nothing Then Throw New InvalidOperationException("No current row.")
            Return m_Inner.GetValue(i)
        End Function

        Public Function GetValues(ByVal values() As Object) As Integer Implements IDataRecord.GetValues
            Return m_Inner.GetValues(values)
        End Function

        Public Function GetOrdinal(ByVal name As String) As Integer Implements IDataRecord.GetOrdinal
            Return m_Inner.GetOrdinal(name)
        End Function

        Public Function GetBoolean(ByVal i As Integer) As Boolean Implements IDataRecord.GetBoolean
            Return Convert.ToBoolean(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetByte(ByVal i As Integer) As Byte Implements IDataRecord.GetByte
            Return Convert.ToByte(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetBytes(ByVal i As Integer, ByVal fieldOffset As Long, ByVal buffer() As Byte, ByVal bufferoffset As Integer, ByVal length As Integer) As Long Implements IDataRecord.GetBytes
            Return m_Inner.GetBytes(i, fieldOffset, buffer, bufferoffset, length)
        End Function

        Public Function GetChar(ByVal i As Integer) As Char Implements IDataRecord.GetChar
            Return Convert.ToChar(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetChars(ByVal i As Integer, ByVal fieldoffset As Long, ByVal buffer() As Char, ByVal bufferoffset As Integer, ByVal length As Integer) As Long Implements IDataRecord.GetChars
            Return m_Inner.GetChars(i, fieldoffset, buffer, bufferoffset, length)
        End Function

        Public Function GetGuid(ByVal i As Integer) As Guid Implements IDataRecord.GetGuid
            Return m_Inner.GetGuid(i)
        End Function

        Public Function GetInt16(ByVal i As Integer) As Short Implements IDataRecord.GetInt16
            Return Convert.ToInt16(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetInt32(ByVal i As Integer) As Integer Implements IDataRecord.GetInt32
            Return Convert.ToInt32(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetInt64(ByVal i As Integer) As Long Implements IDataRecord.GetInt64
            Return Convert.ToInt64(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetFloat(ByVal i As Integer) As Single Implements IDataRecord.GetFloat
            Return Convert.ToSingle(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetDouble(ByVal i As Integer) As Double Implements IDataRecord.GetDouble
            Return Convert.ToDouble(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetString(ByVal i As Integer) As String Implements IDataRecord.GetString
            Return Convert.ToString(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetDecimal(ByVal i As Integer) As Decimal Implements IDataRecord.GetDecimal
            Return Convert.ToDecimal(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetDateTime(ByVal i As Integer) As DateTime Implements IDataRecord.GetDateTime
            Return ToDateTime(GetValue(i))
        End Function

        Public Function GetData(ByVal i As Integer) As IDataReader Implements IDataRecord.GetData
            Return m_Inner.GetData(i)
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean Implements IDataRecord.IsDBNull
            Return m_Inner.IsDBNull(i)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace
