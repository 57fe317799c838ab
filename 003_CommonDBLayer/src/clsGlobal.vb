''' <summary>
''' Row store shared by every Field of one record set. Data is indexed (column, row), and Counter is
''' the current row for all of those fields at once.
''' </summary>
Public Class clsGlobal
	'NOTES:  Having access to a collection to allow
	' the collection to set it's value on creation.
	' Creation will be performed by a Field object.
	' This should allow for complete generic structures

	Public Counter As Long
	Private m_varColData As Object
	Private m_varOriginalColData As Object
	Public MaxFields As Integer
	Public Cloned As Boolean 'Has the record data been replicated to allow MultiMode
	Public MaxRows As Long
	Public DefNullString As Object
	Public DefNullNumeric As Object
	Public DefNullDate As Object
	Public DefNullBoolean As Object

	''' <summary>
	''' Only the row bound grows, because ReDim Preserve can resize only the last dimension. If
	''' MaxRows starts at -1, the first call creates row 0. The original-value array grows alongside
	''' only once Cloned is set.
	''' </summary>
	Public Sub AddRow()

		MaxRows = MaxRows + 1
		If IsNothing(m_varColData) Then
			ReDim m_varColData(MaxFields, MaxRows)
		Else
			ReDim Preserve m_varColData(MaxFields, MaxRows)
		End If
		If Cloned Then
			If IsNothing(m_varOriginalColData) Then
				ReDim m_varOriginalColData(MaxFields, MaxRows)
			Else
				ReDim Preserve m_varOriginalColData(MaxFields, MaxRows)
			End If
		End If


	End Sub
	Public Property Coldata() As Object
		Get
			Coldata = m_varColData

		End Get
		Set(ByVal Value As Object)

			m_varColData = Value

		End Set
	End Property

	''' <summary>
	''' Replaces Nothing with the default for the type's family. Types 133 to 135 count as dates.
	''' Any other type returns Nothing unchanged.
	''' </summary>
	Private Function NullCheck(ByRef r_varValue As Object, ByVal v_lngColType As Long) As Object

		NullCheck = r_varValue 'Assume return value to be value passed in

		'Check for Nothing and Empty Dates
		If IsNothing(r_varValue) Then
			Select Case v_lngColType
				Case Field.FieldType.adBSTR, Field.FieldType.adBinary
					NullCheck = DefNullString
				Case Field.FieldType.adDate, 133, 134, 135
					NullCheck = DefNullDate
				Case Field.FieldType.adBoolean
					NullCheck = DefNullBoolean
				Case Field.FieldType.adTinyInt, Field.FieldType.adSmallInt, Field.FieldType.adInteger, Field.FieldType.adBigInt, Field.FieldType.adCurrency, Field.FieldType.adNumeric, Field.FieldType.adDouble, Field.FieldType.adSingle
					NullCheck = DefNullNumeric
			End Select
		End If

	End Function

	''' <summary>
	''' The arguments are (row, column), but storage is (column, row). The type argument only
	''' affects reads.
	''' </summary>
	Default Public Property DataValue(ByVal v_lngRow As Long, ByVal v_lngCol As Long, Optional ByVal v_intFType As Field.FieldType = Field.FieldType.adChapter) As Object
		Get

			DataValue = Me.NullCheck(m_varColData(v_lngCol, v_lngRow), v_intFType)

		End Get
		Set(ByVal Value As Object)

			m_varColData(v_lngCol, v_lngRow) = Value

		End Set
	End Property

	Public Property OriginalDataValue(ByVal v_lngRow As Long, ByVal v_lngCol As Long, Optional ByVal v_intFType As Field.FieldType = Field.FieldType.adChapter) As Object
		Get

			OriginalDataValue = Me.NullCheck(m_varOriginalColData(v_lngCol, v_lngRow), v_intFType)

		End Get
		Set(ByVal vNewValue As Object)

			m_varOriginalColData(v_lngCol, v_lngRow) = vNewValue

		End Set
	End Property

	Public Property OriginalColData() As Object
		Get
			OriginalColData = m_varOriginalColData
		End Get
		Set(ByVal Value As Object)
			m_varOriginalColData = Value
		End Set
	End Property

End Class
