Partial Public Module CommonRef
''' <summary>
''' Checks one field value against its row in the property array. On the first failure it shows a
''' message box and returns False. With bolIgnoreReq True, every failing branch is skipped, so the
''' result is always True.
''' </summary>
Public Function ValidRefText(ByVal objSWCommonDB As CommonDBLayer.clsCommonDBLayer, ByVal objRefCommonDB As CommonDBLayer.clsCommonDBLayer, ByVal lngTableNumber As Long, ByVal arrFieldProp As Object, ByVal strField As String, ByRef varText As Object, Optional ByVal bolIgnoreReq As Boolean = False, Optional ByVal intPropRow As Object = Nothing) As Boolean

    ' bolValidRefText starts True, and only the exit_function label sets it to False.
    Dim strCaption As String, bolValidRefText As Boolean

    'initialize row
    If IsNothing(intPropRow) Then intPropRow = FindPropRow(strField, arrFieldProp, -1)
    
    'get field caption and initialize return value
    strCaption = IIf(Len(Trim(CStr(arrFieldProp(intPropRow, 8)))) > 0, arrFieldProp(intPropRow, 8), arrFieldProp(intPropRow, 11))
    bolValidRefText = True

    'check for null values
    Select Case arrFieldProp(intPropRow, 1)

        Case "C", "M"

            ' For codes "C" and "M", the value is trimmed first, so "   " counts as empty.
            If Trim(CC(varText)) = "" Then
                
                ' An empty value fails only when column 20 is "N", column 2 is "Y" and
                ' requirements are not ignored. Otherwise it passes.
                If arrFieldProp(intPropRow, 20) = "N" Then
                    'null values are not allowed
                    If arrFieldProp(intPropRow, 2) = "Y" And Not bolIgnoreReq Then
                        MsgBox("Required Field: " & strCaption, MsgBoxStyle.Exclamation, "Validation Error")
                        GoTo exit_function
                    End If
                End If
           
            Else
            
                ' A non-empty value is checked against the reference only when column 9 is "Y" and
                ' column 33 is "N".
                If arrFieldProp(intPropRow, 9) = "Y" And arrFieldProp(intPropRow, 33) = "N" And Not bolIgnoreReq Then
                    'validate ref and pick up the pk
                    If Not ValidComboText(objSWCommonDB, objRefCommonDB, lngTableNumber, arrFieldProp(intPropRow, 10), varText, arrFieldProp(intPropRow, 1), 0, "", False) Then
                        MsgBox("Invalid " & strCaption, MsgBoxStyle.Exclamation, "Validation Error")
                        GoTo exit_function
                    End If
                End If
            
            End If

        Case "N", "S", "A"

            ' For these codes, 0 counts as empty, so a zero in a required field fails like a blank
            ' one.
            If NC(varText) = 0 Then
                
                If arrFieldProp(intPropRow, 20) = "N" Then
                    'null values are not allowed
                    If arrFieldProp(intPropRow, 2) = "Y" And Not bolIgnoreReq Then
                        MsgBox("Required Field: " & strCaption, MsgBoxStyle.Exclamation, "Validation Error")
                        GoTo exit_function
                    End If
                End If
           
            Else
            
                If arrFieldProp(intPropRow, 9) = "Y" And arrFieldProp(intPropRow, 33) = "N" And Not bolIgnoreReq Then
                    'validate ref and pick up the pk
                    If Not ValidComboText(objSWCommonDB, objRefCommonDB, lngTableNumber, arrFieldProp(intPropRow, 10), varText, arrFieldProp(intPropRow, 1), 0, "", False) Then
                        MsgBox("Invalid " & strCaption, MsgBoxStyle.Exclamation, "Validation Error")
                        GoTo exit_function
                    End If
                End If
            
            End If

        Case "D"

            ' Dates get only the required check and never a reference lookup.
            If IsEmptyDate(varText) And arrFieldProp(intPropRow, 20) = "N" Then
                If arrFieldProp(intPropRow, 2) = "Y" And Not bolIgnoreReq Then
                    MsgBox("Required Field: " & strCaption, MsgBoxStyle.Exclamation, "Validation Error")
                    GoTo exit_function
                End If
            End If
        
        ' "B" and any unlisted code leave the result True.
        Case "B"

            'checkboxes accept both null and not-null values for now

    End Select

    ' Passing values jump past exit_function. Failures fall from it into cleanup_exit, so the
    ' return value is set in one place.
    GoTo cleanup_exit
exit_function:
    bolValidRefText = False
cleanup_exit:
    ValidRefText = bolValidRefText
End Function
End Module
