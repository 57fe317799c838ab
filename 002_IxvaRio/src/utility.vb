Option Explicit On

Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.DateTime

Module Utility

	''' <summary>
	''' Database type codes passed to SQLDate to pick the date-literal syntax.
	''' </summary>
	Public Const pACCESS As Integer = 0
	Public Const pORACLE As Integer = 1
	Public Const pSQLSERVER As Integer = 2
	Public Const pMYSQL As Integer = 3

	''' <summary>
	''' Compares with late binding, and on a tie returns the first value.
	''' </summary>
	Public Function Max(ByVal varValue1 As Object, ByVal varValue2 As Object) As Object

		Max = varValue1
		If varValue2 > varValue1 Then
			Max = varValue2
		End If

	End Function

	''' <summary>
	''' Returns lnResult instead of dividing when the denominator is zero, so Divz(10, 0) gives 0
	''' and Divz(10, 4) gives 2.5.
	''' </summary>
	Public Function Divz(ByVal lnTop As Object, ByVal lnBottom As Object, Optional ByVal lnResult As Long = 0) As Object

		If lnBottom = 0 Then
			Divz = lnResult
		Else
			Divz = lnTop / lnBottom
		End If

	End Function


	Public Function Twips2Pixel(ByVal varNumeric As Object) As Long

		' Uses 15 twips per pixel, and NC turns non-numeric input into 0, so 100 twips gives 6.67,
		' which rounds to 7.
		Twips2Pixel = System.Math.Round((NC(varNumeric) / 15), 0)
	End Function


	Public Function Pixel2Twips(ByVal varNumeric As Object) As Long

		' Reverses Twips2Pixel without rounding, so 10 pixels gives 150 twips.
		Pixel2Twips = (varNumeric * 15)
	End Function

	''' <summary>
	''' Reads the input two digits at a time and adds 23 back to each pair to get a character code,
	''' so "42" becomes Chr(65), "A".
	''' </summary>
	Public Function xx_uncrypt(ByVal word As String) As String

		Dim string_length As Integer
		Dim index As Integer
		Dim result As String

		result = ""
		string_length = Len(Trim(word))

		For index = 1 To string_length Step 2
			result = result & Chr((Val(Mid(word, index, 2)) + 23))
		Next index

		xx_uncrypt = result

	End Function
	''' <summary>
	''' Removes every space, not only the leading and trailing ones, so " a b " becomes "ab"; other
	''' whitespace such as tabs is kept.
	''' </summary>
	Public Function CleanString(ByVal strString As String) As String

		Dim intCounter As Integer
		Dim intLen As Integer
		Dim strChar As String
		Dim strRes As String

		strRes = ""
		strString = Trim(strString)
		intLen = Len(strString)

		For intCounter = 1 To intLen
			strChar = Mid(strString, intCounter, 1)
			If strChar <> " " Then
				strRes = strRes & strChar
			End If
		Next intCounter

		CleanString = strRes
	End Function

	''' <summary>
	''' Turns Nothing into an empty string, so callers can concatenate the result without a null
	''' check.
	''' </summary>
	Public Function CC(ByVal varString As Object) As String

		CC = ""
		If Not IsNothing(varString) Then
			CC = CStr(varString)
		End If
	End Function

	Public Function xx_crypt(ByVal word As String) As String

		Dim string_length As Integer
		Dim index As Integer
		Dim result As String
		Dim val_result As String

		result = ""
		string_length = Len(Trim(word))

		For index = 1 To string_length
			' Subtracts 23 from each character code and pads it to two digits; a code from 23 to
			' 122 gives exactly two digits, which is the width xx_uncrypt reads back.
			val_result = Format(Asc(Mid(word, index, 1)) - 23, "00")
			result = result & val_result
		Next index

		xx_crypt = result

	End Function
	''' <summary>
	''' Doubles each single quote so the text can sit inside a SQL string literal, for example
	''' "O'Brien" becomes "O''Brien".
	''' </summary>
	Public Function ApConv(ByVal strString As String) As String

		Dim lngCounter As Long

		If IsNothing(strString) Then
			ApConv = ""
		Else

			If strString = "" Then
				ApConv = ""
			Else

				lngCounter = InStr(strString, "'")

				While lngCounter > 0
					strString = Left(strString, lngCounter) & "'" & Mid(strString, lngCounter + 1)
					' The search restarts two characters after the quote it found, which skips the
					' quote just inserted; for "a'b" the first quote is at 2, the text becomes
					' "a''b", and the search from 4 finds nothing more.
					lngCounter = InStr(CInt(lngCounter + 2), strString, "'")
				End While

				ApConv = strString
			End If
		End If

	End Function

	Public Function NC(ByVal varNumeric As Object) As Double

		NC = 0
		' Anything Nothing or non-numeric yields 0 rather than raising a conversion error.
		If Not IsNothing(varNumeric) And IsNumeric(varNumeric) Then
			NC = varNumeric
		End If

	End Function

	Public Function AccessDate(ByVal dDate As Date, Optional ByVal tTime As Object = Nothing) As String

		AccessDate = "Null"

		' Produces an Access literal of the form #yyyy-MM-dd#, with " HH:mm:ss" added when a time
		' argument is supplied.
		If IsDate(dDate) Then
			If IsNothing(tTime) Then
				AccessDate = "#" & Format(dDate, "yyyy-MM-dd") & "#"
			Else
				If IsDate(tTime) Then
					tTime = CDate(tTime)
				End If
				AccessDate = "#" & Format(dDate, "yyyy-MM-dd") & " " & Format(tTime, "HH:mm:ss") & "#"
			End If
		End If

	End Function

	Public Function ORADate(ByVal varDate As Date, Optional ByVal varTime As Object = Nothing) As String

		ORADate = "Null"
		If IsDate(varDate) Then
			If IsNothing(varTime) Then
				' InvariantCulture keeps the month abbreviation in English, which matches Oracle's
				' MON mask in the TO_DATE format string.
				ORADate = "TO_DATE('" & varDate.ToString("dd-MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture) & "','dd-MON-yyyy')"
			Else
				If IsDate(varTime) Then
					varTime = CDate(varTime)
				End If
				ORADate = "TO_DATE('" & varDate.ToString("dd-MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture) & " " & Format(varTime, "HH:mm:ss") & "','dd-MON-yyyy HH24:MI:SS')"
			End If
		End If

	End Function
	Public Function SQLServerDate(ByVal varDate As Date, Optional ByVal varTime As Object = Nothing) As String

		SQLServerDate = "Null"
		If IsDate(varDate) Then
			' Year 1 is the default of a Date that has not been set, and it is outside SQL
			' Server's DateTime range; adding 1898 years moves it to 1899.
			If DateAndTime.Year(varDate) = 1 Then
				varDate = DateAdd(Microsoft.VisualBasic.DateInterval.Year, 1898, varDate)
			End If
			If IsNothing(varTime) Then
				' Style 101 tells CONVERT to read mm/dd/yyyy, the same order as the format string
				' here.
				SQLServerDate = "CONVERT(DateTime,'" & varDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',101)"
			Else
				If IsDate(varTime) Then
					varTime = CDate(varTime)
				End If
				SQLServerDate = "CONVERT(DateTime,'" & varDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & " " & Format(varTime, "HH:mm:ss") & "',101)"
			End If
		End If

	End Function
	Public Function SQLDate(ByVal intDBType As Integer, ByVal varDate As Date, Optional ByVal varTime As Object = Nothing) As String

		SQLDate = ""
		' An unrecognised database code falls through and returns an empty string.
		Select Case intDBType
			Case pACCESS
				SQLDate = AccessDate(varDate, varTime)
			Case pORACLE
				SQLDate = ORADate(varDate, varTime)
			Case pSQLSERVER
				SQLDate = SQLServerDate(varDate, varTime)
			Case pMYSQL
				' MySQL reuses the Access layout with the # marks replaced by single quotes,
				' giving 'yyyy-MM-dd HH:mm:ss'.
				SQLDate = Replace(AccessDate(varDate, varTime), "#", "'")
		End Select

	End Function

End Module
