Option Explicit On

Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.DateTime

Module CommonLookup

	''' <summary>
	''' Column indexes into the two-dimensional definitions array, where each row describes one
	''' field; this module reads only the name column (0) and the encryption flag column (4).
	''' </summary>
	Private Const pDEFCNAME = 0
	Private Const pDEFCSIZE = 1
	Private Const pDEFSLABEL = 2
	Private Const pDEFCTYPE = 3
	Private Const pDEFENCRYPT = 4
	Private Const pDEFCOL2BIND = 5
	Private Const pDEFCUCASE = 6
	Private Const pDEFDEFAULT = 7
	Private Const pDEFORDER = 8
	Private Const pDEFCUSTOMFORMAT = 9


	Public Function CheckDecrypt(ByVal strField As String, ByVal varValue As Object, ByVal arrDefinitions As Object) As Object

		Dim intCounter As Integer
		Dim blnFound As Boolean

		' FindPropRow returns UBound(arrDefinitions) + 1 when no row matches, so the bound check
		' below means "no definition" and the value passes through unchanged.
		intCounter = FindPropRow(strField, arrDefinitions)
		If intCounter <= UBound(arrDefinitions) Then
			' Only the exact flag "Y" triggers decoding, and xx_uncrypt reverses the digit-pair
			' encoding produced by xx_crypt.
			If arrDefinitions(intCounter, pDEFENCRYPT) = "Y" Then
				CheckDecrypt = xx_uncrypt(CStr(varValue))
			Else
				CheckDecrypt = varValue
			End If
		Else
			CheckDecrypt = varValue
		End If

	End Function
	''' <summary>
	''' Finds a row in two passes, both ignoring case: first an exact name match, then the first row
	''' whose name occurs inside strField, so a field "CUSTNAME2" falls back to a row named
	''' "CUSTNAME".
	''' </summary>
	Public Function FindPropRow(ByVal strField As String, ByVal arrDefinitions As Object) As Integer

		Dim intFromMatch As Integer
		Dim intCounter As Integer
		Dim blnFound As Boolean

		strField = UCase(strField)

		intFromMatch = UBound(arrDefinitions)

		For intCounter = 0 To intFromMatch
			If UCase(arrDefinitions(intCounter, pDEFCNAME)) = strField Then
				Exit For
			End If
		Next intCounter

		' When a For loop finishes without Exit For, the counter ends one past intFromMatch; that
		' value is also what gets returned when neither pass matches.
		If intCounter > intFromMatch Then
			For intCounter = 0 To intFromMatch
				If InStr(strField, UCase(arrDefinitions(intCounter, pDEFCNAME))) > 0 Then
					Exit For
				End If
			Next
		End If

		FindPropRow = intCounter

	End Function

	Public Function CheckEncrypt(ByVal strField As String, ByVal varValue As Object, ByRef bolEncrypted As Boolean, ByVal arrDefinitions As Object) As Object
		Dim intCounter As Integer
		Dim blnFound As Boolean
		Dim fntQuestion As System.Drawing.Font

		intCounter = FindPropRow(strField, arrDefinitions)
		' AndAlso keeps the array from being indexed with the out-of-range "not found" row, and
		' bolEncrypted tells the caller whether the returned value was encoded.
		If intCounter <= UBound(arrDefinitions) AndAlso arrDefinitions(intCounter, pDEFENCRYPT) = "Y" Then
			CheckEncrypt = xx_crypt(CStr(varValue))
			bolEncrypted = True
		Else
			CheckEncrypt = varValue
			bolEncrypted = False
		End If

	End Function
End Module
