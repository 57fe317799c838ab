' Pushes a value into the form control bound to a given column and reports whether that control
' actually changed. It scans the shared arrFieldProp table for the first row whose column 10
' equals the column number. Column 1 of that row, and for "C" and "N"/"S"/"A" also column 9,
' decides what kind of control is stored in column 44. The value is written only when it differs
' from the control's current one. Option Strict Off lets these Object comparisons and casts bind
' at run time.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CyleNix
Imports IxvaRio


Partial Public Class clsReference
	
	Public Function UpdateControl(v_lngCol_D As Long, r_objValue As Object) As Boolean
		
		Dim lngUBnd As Integer
		Dim lngCount As Integer
		
		Dim blnControlFound As Boolean
		
		Dim frmF As System.Windows.Forms.CheckBox
		Dim dtF As ctlDateBox
		Dim nbF As ctlDoubleBox
		Dim lkF As ctlLookup
		Dim meF As ctlMemo
		Dim tbF As clsTextBox
		
		' Starts as True; each branch that finds the value already in place clears it, as does any
		' unrecognised type code.
		Dim lngChanged As Boolean = True
		
		' UBound with no dimension argument gives the last row index of the table.
		lngUBnd = UBound(arrFieldProp)
		
		For lngCount = 0 To lngUBnd
			If arrFieldProp(lngCount, 10) = v_lngCol_D Then
				
				Select Case arrFieldProp(lngCount, 1)
						
					Case "M"
                        meF = arrFieldProp(lngCount, 44)
                        If meF.Text <> r_objValue Then
                            meF.Text = r_objValue
                        Else
                            lngChanged = False
                        End If
						
					Case "C"
						If arrFieldProp(lngCount, 9) = "N" Then
                            tbF = arrFieldProp(lngCount, 44)
                            If tbF.Text <> r_objValue Then
                                tbF.Text = r_objValue
                            Else
                                lngChanged = False
                            End If
						Else
                            lkF = arrFieldProp(lngCount, 44)
                            ' The Boolean argument is True for every table except REFUDFCOMBO,
                            ' matched case-insensitively through UCase.
                            If lkF.Value(UCase(lkF.TableName) <> "REFUDFCOMBO") <> r_objValue Then
                                lkF.Value(UCase(lkF.TableName) <> "REFUDFCOMBO") = r_objValue
                            Else
                                lngChanged = False
                            End If
						End If
						
					Case "D"
                        dtF = arrFieldProp(lngCount, 44)
                        If dtF.Value <> r_objValue Then
                            dtF.Value = r_objValue
                        Else
                            lngChanged = False
                        End If
						
					Case "N", "S", "A"
						If arrFieldProp(lngCount, 9) = "N" Then
                            nbF = arrFieldProp(lngCount, 44)
                            If nbF.Value <> r_objValue Then
                                nbF.Value = r_objValue
                            Else
                                lngChanged = False
                            End If
						Else
                            lkF = arrFieldProp(lngCount, 44)
                            If lkF.Value(UCase(lkF.TableName) <> "REFUDFCOMBO") <> r_objValue Then
                                lkF.Value(UCase(lkF.TableName) <> "REFUDFCOMBO") = r_objValue
                            Else
                                lngChanged = False
                            End If
						End If
						
					Case "B"
                        frmF = arrFieldProp(lngCount, 44)
                        ' This test is for equality rather than inequality, so the else branch
                        ' assigns only on a difference, like the other cases.
                        If frmF.Checked = r_objValue Then
                            lngChanged = False
                        Else
                            frmF.Checked = r_objValue
                        End If
						
					Case Else
						lngChanged = False
				End Select
				
				' Only the first matching row is updated.
				Exit For
			End If
		Next 
		' When no row matches, the loop ends with lngCount one past lngUBnd (for example 5 when
		' lngUBnd is 4), so the result is False.
		If lngCount > lngUBnd Then
			lngChanged = False
		End If
		
		UpdateControl = lngChanged
		
	End Function
	
End Class
