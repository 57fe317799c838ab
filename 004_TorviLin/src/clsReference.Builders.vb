' Builds configured input controls (text, numeric, check box and date) from one row of a
' column-definition array, with each builder reading fixed column positions of that row. The row
' index is stored in each control's Tag, and in UniqueID where the control has one, so the control
' can be matched back to its definition row. Only the text builder writes to the shared
' arrFieldProp array, so that array must already be sized to cover the row before it runs.
Option Explicit On

Imports CyleNix
Imports ValvoTo
Imports IxvaRio
Imports ZenveTec

Partial Public Class clsReference

    ''' <summary>
    ''' Per-row field state shared across the partial class; column 19 receives the masked text
    ''' box's text.
    ''' </summary>
    Dim arrFieldProp As Object


    Private Function SetTextProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As clsTextBox

        Dim tbx As New clsTextBox

        With tbx
            .FocusSelect = True
            .Tag = intRow
            .UniqueID = intRow

            .ToolTip = arrColumns(intRow, 2)
            ' Any value other than "N", including an empty one, leaves the box as a tab stop;
            ' Multiline below needs an explicit "Y" instead.
            .TabStop = IIf(CC(arrColumns(intRow, 47)) = "N", False, True)
            .Multiline = (CC(arrColumns(intRow, 48)) = "Y")
            ' Codes other than Y, P or F leave the control's default case style.
            Select Case CC(arrColumns(intRow, 12))
                 Case "Y" : .CaseStyle = clsTextBox.CaseStyleType.UpperCase
                 Case "P" : .CaseStyle = clsTextBox.CaseStyleType.ProperCase
                 Case "F" : .CaseStyle = clsTextBox.CaseStyleType.FirstCharacter
            End Select

            ' A zero in column 3 or 4 keeps the 67 by 20 default; any other value goes through
            ' Twips2Pixel.
            .Width = 67
            If NC(arrColumns(intRow, 3)) <> 0 Then
                .Width = Twips2Pixel(arrColumns(intRow, 3))
            End If
            .Height = 20
            If NC(arrColumns(intRow, 4)) <> 0 Then .Height = Twips2Pixel(arrColumns(intRow, 4))

            .Mask = ""
            .CharacterTable = ""
            If Trim(CC(arrColumns(intRow, 5))) <> "" Then
                .Mask = (arrColumns(intRow, 5))
                ' Records the box's text right after the mask is applied, into column 19 of the
                ' same row of arrFieldProp.
                arrFieldProp(intRow, 19) = .Text
                ' Column 6 is used as the character table only when the mask contains a "?".
                If InStr(arrColumns(intRow, 5), "?") > 0 Then .CharacterTable = (arrColumns(intRow, 6))
            End If

            .MaxCharacters = 0
            If NC(arrColumns(intRow, 11)) > 0 Then .MaxCharacters = (arrColumns(intRow, 11))

            ' An empty name in column 35 falls back to Microsoft Sans Serif and a size in column
            ' 36 that is not positive falls back to 8; the next two flags are true only for "Y".
            .Font = CreateFont(IIf(Len(CC((arrColumns(intRow, 35)))) > 0, CC((arrColumns(intRow, 35))), "Microsoft Sans Serif"), IIf(NC(arrColumns(intRow, 36)) > 0, NC(arrColumns(intRow, 36)), 8), CC(arrColumns(intRow, 37)) = "Y", CC(arrColumns(intRow, 38)) = "Y", False)
        End With

        SetTextProperties = tbx

        ' The function result already holds the reference, so clearing the local does not affect
        ' the returned box.
        tbx = Nothing

    End Function

    Private Function SetDoubleProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As ctlDoubleBox

        Dim dbx As New ctlDoubleBox

        With dbx
            .FocusSelect = True
            .Tag = intRow
            .UniqueID = intRow

            .ToolTip = arrColumns(intRow, 2)
            ' Column 45 is compared directly here, not through CC as the other flags are.
            .Spin = IIf(arrColumns(intRow, 45) = "Y", clsControls.SpinType.ValueSpin, clsControls.SpinType.NoSpin)
            .MinValue = NC(arrColumns(intRow, 63))
            .MaxValue = NC(arrColumns(intRow, 64))

            .Width = 67
            If NC(arrColumns(intRow, 3)) <> 0 Then
                .Width = Twips2Pixel(arrColumns(intRow, 3))
            End If
            .Height = 20
            If NC(arrColumns(intRow, 4)) <> 0 Then .Height = Twips2Pixel(arrColumns(intRow, 4))

            .DecimalPlaces = 0
            ' A zero in column 14 keeps zero decimal places.
            If NC(arrColumns(intRow, 14)) <> 0 Then .DecimalPlaces = (arrColumns(intRow, 14))
            .CustomFormat = CC(arrColumns(intRow, 59))

            .Font = CreateFont(IIf(Len(CC((arrColumns(intRow, 35)))) > 0, CC((arrColumns(intRow, 35))), "Microsoft Sans Serif"), IIf(NC(arrColumns(intRow, 36)) > 0, NC(arrColumns(intRow, 36)), 8), CC(arrColumns(intRow, 37)) = "Y", CC(arrColumns(intRow, 38)) = "Y", False)
        End With

        SetDoubleProperties = dbx

        dbx = Nothing

    End Function

    Private Function SetCheckBoxProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As CheckBox

        Dim cbo As New CheckBox
        ' Each check box gets its own ToolTip component to carry the hint from column 2.
        Dim tip As New ToolTip

        With cbo
            .Text = arrColumns(intRow, 0)
            .FlatStyle = FlatStyle.System
            .Tag = intRow
            tip.SetToolTip(cbo, arrColumns(intRow, 2))
            .Font = CreateFont(IIf(Len(CC((arrColumns(intRow, 35)))) > 0, CC((arrColumns(intRow, 35))), "Microsoft Sans Serif"), IIf(NC(arrColumns(intRow, 36)) > 0, NC(arrColumns(intRow, 36)), 8), CC(arrColumns(intRow, 37)) = "Y", CC(arrColumns(intRow, 38)) = "Y", False)
        End With

        SetCheckBoxProperties = cbo

        cbo = Nothing

    End Function

    Private Function SetDateProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As ctlDateBox

        Dim dte As New ctlDateBox

        With dte
            .Tag = intRow
            .UniqueID = intRow

            .ToolTip = arrColumns(intRow, 2)
            .UseAMPM = CC(arrColumns(intRow, 56)) = "Y"
            ' Date drop-down and spinner stay on unless their column is "N".
            .ShowDateDrop = IIf(CC(arrColumns(intRow, 54)) = "N", False, True)
            .ShowSpinner = IIf(CC(arrColumns(intRow, 53)) = "N", False, True)
            .ShowCentury = True
            ' Only "Y" turns ShowTime on; any other value leaves the control's own default.
            If CC(arrColumns(intRow, 31)) = "Y" Then .ShowTime = True

            .Font = CreateFont(IIf(Len(CC((arrColumns(intRow, 35)))) > 0, CC((arrColumns(intRow, 35))), "Microsoft Sans Serif"), IIf(NC(arrColumns(intRow, 36)) > 0, NC(arrColumns(intRow, 36)), 8), CC(arrColumns(intRow, 37)) = "Y", CC(arrColumns(intRow, 38)) = "Y", False)
        End With

        SetDateProperties = dte

        dte = Nothing

    End Function


End Class
