' Returns column 44 of the first arrFieldProp row whose column 10 equals the given value.
Option Strict Off
Option Explicit On

Partial Public Class clsReference

    Public Function GetControl(ByVal v_lngCol_D As Long) As Object
        'This is a Get Function
        Dim lngControl As Integer


        ' The result stays vbNullString when no row matches.
        GetControl = vbNullString


        ' UBound without a rank gives the first dimension's bound, so the loop scans rows in
        ' order.
        For lngControl = 0 To UBound(arrFieldProp) Step 1
            If arrFieldProp(lngControl, 10) = v_lngCol_D Then
                GetControl = arrFieldProp(lngControl, 44)
                Exit For
            End If
        Next

    End Function

End Class
