''' <summary>
''' Exposes one column of an in-memory result grid whose cells are held in a clsGlobal shared by all
''' fields of a set. Reads go to the row under the shared Counter cursor and to this field's ColPos.
''' When the store has no rows (MaxRows below 0), reads return per-type defaults instead. The first
''' write through Value or OriginalValue copies the grid into OriginalColData and sets Cloned, so
''' OriginalValue keeps returning the pre-edit data.
''' </summary>
Public Class Field
	Public Name As String
	Public FType As FieldType
	Public Size As Long
	Public Tag As Object
	Public ColPos As Long
	Private m_varValue As Object
	Public FieldToDB As Boolean = True 'Whether this field is available to be written to the database.
	Public DefNullString As Object
	Public DefNullNumeric As Object
	Public DefNullDate As Object
	Public DefNullBoolean As Object
	''' <summary>
	''' Several members share a number: adBSTR, adChar, adVarChar, adVarWChar and adWChar are all
	''' 18, many members are 1, the date members are 16, and adCurrency, adDecimal and adNumeric are
	''' 15. A Case arm naming one member therefore also matches every member with the same value.
	''' </summary>
	Public Enum FieldType
		adBigInt = 11
		adBinary = 1
		adBoolean = 3
		adBSTR = 18
		adChapter = 0
		adChar = 18
		adCurrency = 15
		adDate = 16
		adDBDate = 16
		adDBTime = 16
		adDBTimeStamp = 16
		adDecimal = 15
		adDouble = 14
		adEmpty = 0
		adError = 0
		adFileTime = 16
		adGUID = 1
		adIDispatch = 1
		adInteger = 9
		adIUnknown = 1
		adLongVarBinary = 1
		adLongVarChar = 1
		adLongVarWChar = 1
		adNumeric = 15
		adPropVariant = 1
		adSingle = 13
		adSmallInt = 7
		adTinyInt = 5
		adUnsignedBigInt = 11
		adUnsignedInt = 11
		adUnsignedSmallInt = 9
		adUnsignedTinyInt = 7
		adUserDefined = 0
		adVarBinary = 1
		adVarChar = 18
		adVariant = 1
		adVarNumeric = 0
		adVarWChar = 18
		adWChar = 18
	End Enum

	Public GlobalFields As clsGlobal

	''' <summary>
	''' An override of zero or more reads that row instead of the shared cursor; the setter ignores
	''' it and always writes the current row.
	''' </summary>
	Public Property Value(Optional ByVal v_lngAbsolutePostitionOverride As Long = -1) As Object
		Get

			If Me.GlobalFields.MaxRows > -1 Then
				If v_lngAbsolutePostitionOverride < 0 Then
					Value = Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType)
				Else
					Value = Me.GlobalFields.DataValue(v_lngAbsolutePostitionOverride, Me.ColPos, Me.FType)
				End If
			Else
				Value = Nothing
				' With no rows the default is chosen by type; a type not listed, such as any
				' member equal to 0, gives Nothing.
				Select Case Me.FType
					Case FieldType.adBSTR, FieldType.adBinary
						Value = DefNullString
					Case FieldType.adTinyInt, FieldType.adSmallInt, FieldType.adInteger, FieldType.adBigInt, FieldType.adSingle, FieldType.adDouble, FieldType.adCurrency
						Value = DefNullNumeric
					Case FieldType.adBoolean
						Value = DefNullBoolean
					Case FieldType.adDate, 133, 134, 135
						Value = DefNullDate
				End Select
			End If


		End Get

		Set(ByVal Value As Object)

			If Me.GlobalFields.MaxRows > -1 Then
				' Cloned lives in the shared GlobalFields, so only the first write to any field of
				' the set takes the snapshot.
				If Not Me.GlobalFields.Cloned Then
					'Replicate the data so there is an original copy for multiuser operation.
					Me.GlobalFields.OriginalColData = Me.GlobalFields.Coldata.Clone()
					Me.GlobalFields.Cloned = True
				End If
				' The type passed here has no effect, because the DataValue setter stores the
				' value without a null check.
				Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, FieldType.adChapter) = Value
			End If

		End Set
	End Property


	Public ReadOnly Property SQLValue() As Object
		Get

			SQLValue = "Null"

			If Me.GlobalFields.MaxRows > -1 Then
				Select Case Me.FType
					Case FieldType.adBSTR, FieldType.adBinary
						' DataValue has already swapped a Nothing cell for DefNullString, so this
						' test yields Null only when that default is itself Nothing.
						If Not IsNothing(Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType)) Then SQLValue = "'" & Utility.ApConv(Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType)) & "'"

					Case FieldType.adDate, 133, 134, 135
						If Not IsNothing(Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType)) And Not Utility.IsEmptyDate(Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType)) Then SQLValue = "'" & Format(Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType), "yyyy-MM-dd HH:mm:ss") & "'"
					Case FieldType.adBoolean
						If Not IsNothing(Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType)) Then SQLValue = IIf(Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType), 1, 0)
					' Unlike the other arms, this one has no Nothing test, so Utility.NCSQL is
					' given the cell even when it is Nothing.
					Case FieldType.adCurrency, FieldType.adCurrency, FieldType.adDouble, FieldType.adCurrency, FieldType.adSingle, FieldType.adChapter
						SQLValue = "" & Utility.NCSQL(Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType))
					' Integer types such as adInteger, adSmallInt and adBigInt land here and are
					' written unquoted.
					Case Else
						If Not IsNothing(Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType)) Then SQLValue = "" & Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType)
				End Select
			Else
				SQLValue = "Null"
				Select Case Me.FType
					Case FieldType.adBSTR, FieldType.adBinary
						' Concatenating Nothing gives an empty string, so a Nothing DefNullString
						' produces '' here, not Null.
						SQLValue = "'" & DefNullString & "'"
					Case FieldType.adTinyInt, FieldType.adSmallInt, FieldType.adInteger, FieldType.adBigInt, FieldType.adSingle, FieldType.adDouble, FieldType.adCurrency
						SQLValue = "" & DefNullNumeric
					Case FieldType.adBoolean
						SQLValue = "" & DefNullBoolean
					Case FieldType.adDate, 133, 134, 135
						If Not IsNothing(DefNullDate) Then SQLValue = "'" & Format(DefNullDate, "yyyy-MM-dd HH:mm:ss") & "'"
				End Select
			End If


		End Get
	End Property

	Public Property OriginalValue() As Object
		Get

			OriginalValue = Nothing
			If Me.GlobalFields.MaxRows > -1 Then
				' Without a snapshot nothing has been edited yet, so the current cell is the
				' original value.
				If Me.GlobalFields.Cloned Then
					OriginalValue = Me.GlobalFields.OriginalDataValue(Me.ArrPosition, Me.ColPos, Me.FType)
				Else
					OriginalValue = Me.GlobalFields.DataValue(Me.ArrPosition, Me.ColPos, Me.FType)
				End If
			End If

		End Get

		Set(ByVal Value As Object)

			If Me.GlobalFields.MaxRows > -1 Then
				If Not Me.GlobalFields.Cloned Then
					'Replicate the data so there is an original copy for multiuser operation.
					Me.GlobalFields.OriginalColData = Me.GlobalFields.Coldata.Clone()
					Me.GlobalFields.Cloned = True
				End If
				Me.GlobalFields.OriginalDataValue(Me.ArrPosition, Me.ColPos, FieldType.adChapter) = Value
			End If



		End Set
	End Property

	Public Property ArrPosition() As Long
		'Position is determined by the reference being at the
		'fourth position for a field in the parent Arrayset collection.
		Get
			' Every field sharing this GlobalFields reads the same Counter, so setting it on one
			' field repositions them all.
			ArrPosition = GlobalFields.Counter
		End Get

		Set(ByVal Value As Long)
			GlobalFields.Counter = Value
			'This is the property that will trip the setting 
			'level global flag that specifies this row has
			'been modified.
		End Set
	End Property

End Class
