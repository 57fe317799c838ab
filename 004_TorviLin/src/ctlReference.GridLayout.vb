' Places each user-defined grid of this control inside its picture frame or tab page, centres the
' grid's buttons beneath it, and reports the lowest bottom edge back through a ByRef maximum
' height. SetUDFContainersGrid reads the shared arrays arrGrids, arrMasterGrids, arrFieldProp and
' arrGridProp, moves the controls, and then calls ResizeGridButtons, which reads the grid's final
' Top, Left and size. CalcHeight and CalcWidth size Frame1, tabReference and the toolbar from
' default or passed sizes. The splitter handlers track a mouse drag and hand the release point to
' ResizeControl. Option Strict Off allows the late-bound calls on Object array elements, such as
' setting .Parent.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer.clsPublic

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl
    'Coded for Full Screen Reference     'EAP 4124

    '30 Oct 2018 Form Only Override and Grid Properties

    'The Following Variables store the Original Screen Start Positions 

    'Defaults and Flags

    'Point to the Screen.Array

    Private Sub SetUDFContainersGrid(ByRef arrGrids As Object, ByRef arrGridProp As Object, ByRef r_lngMaxHeight As Long)

        Dim intCount As Integer
        Dim intArrayCount As Integer
        Dim intMGArray As Integer
        Dim intDefaultTPNo As Integer
        Dim lngTabHeight As Long
        Dim objDGV As DataGridView
        Dim ctlPicTab As Control = Nothing
        Dim objTP As TabPage = Nothing
        Dim objTC As TabControl = Nothing
        Dim intChildBtnCount As Integer


        ' Raised before any grid is read, so handlers see arrGrids before it is used for layout.
        RaiseEvent ChangeBaseProperties(TableNumber, arrGrids, False, True)

        For intArrayCount = 0 To UBound(arrGrids)

            ' Reused as the upper bound of arrMasterGrids, not as a tab page number.
            intDefaultTPNo = UBound(arrMasterGrids)

            For intMGArray = 0 To intDefaultTPNo
                ' Only the first master row whose column 15 equals the grid's column 0 is updated,
                ' taking values from the grid's columns 7 and 13.
                If arrMasterGrids(intMGArray, 15) = arrGrids(intArrayCount, 0) Then
                    arrMasterGrids(intMGArray, 11) = arrGrids(intArrayCount, 7)
                    arrMasterGrids(intMGArray, 12) = arrGrids(intArrayCount, 13)
                    Exit For
                End If
            Next

            'For nth Grid sets the correct grid 12 picture or tab
            If NC(arrGrids(intArrayCount, 12)) > 0 Then

                'For nth Grid sets the correct grid 12 picture or tab
                For intCount = 0 To UBound(arrFieldProp)
                    ' Column 14 picks the container kind: "F" looks up a plain control and "T"
                    ' looks up a TabControl. Any other value matches no case, so the loop runs to
                    ' its end.
                    Select Case CC(arrGrids(intArrayCount, 14))

                        Case "F"
                            If arrFieldProp(intCount, 10) = NC(arrGrids(intArrayCount, 12)) Then
                                ctlPicTab = arrFieldProp(intCount, 44)
                                Exit For
                            End If

                        Case "T"
                            If arrFieldProp(intCount, 10) = NC(arrGrids(intArrayCount, 12)) Then
                                objTC = arrFieldProp(intCount, 44)
                                ' Column 13 holds a 1-based page number, so 2 selects TabPages(1).
                                objTP = objTC.TabPages(CInt(arrGrids(intArrayCount, 13)) - 1)
                                Exit For
                            End If

                    End Select

                Next intCount
                ' When no Exit For ran, intCount ends at UBound + 1 and the grid is left where it
                ' is.
                If intCount <= UBound(arrFieldProp) Then
                    objDGV = arrGridProp(intArrayCount, 13)

                    Select Case (CC(arrGrids(intArrayCount, 14)))

                        Case "F"
                            objDGV.Parent = ctlPicTab

                            ' Columns 14 to 18 hold the grid's buttons. They move with the grid so
                            ' they share its container and its coordinates.
                            arrGridProp(intArrayCount, 14).Parent = (ctlPicTab)
                            arrGridProp(intArrayCount, 15).Parent = (ctlPicTab)
                            arrGridProp(intArrayCount, 16).Parent = (ctlPicTab)
                            arrGridProp(intArrayCount, 17).Parent = (ctlPicTab)
                            arrGridProp(intArrayCount, 18).Parent = (ctlPicTab)

                            objDGV.Top = Twips2Pixel(arrGrids(intArrayCount, 3))

                        Case "T"
                            objDGV.Parent = (objTP)
                            arrGridProp(intArrayCount, 14).Parent = (objTP)
                            arrGridProp(intArrayCount, 15).Parent = (objTP)
                            arrGridProp(intArrayCount, 16).Parent = (objTP)
                            arrGridProp(intArrayCount, 17).Parent = (objTP)
                            arrGridProp(intArrayCount, 18).Parent = (objTP)

                            'Determine Size and Intervals
                            intChildBtnCount = 1
                            ' Computes how many rows of child buttons the tab needs, rounded up by
                            ' the + 0.5. For example, 10 / 4 = 2.5, plus 0.5 gives 3.
                            If (NC(arrGridProp(intArrayCount, 20))) > (NC(arrGridProp(intArrayCount, 21))) Then
                                intChildBtnCount = NC(arrGridProp(intArrayCount, 20)) / NC(arrGridProp(intArrayCount, 21)) + 0.5
                            End If

                            ' Each child-button row raises the grid by pGRIDTABADJUST less 3
                            ' pixels. With 3 rows, Top loses 3 * pGRIDTABADJUST and gains 9.
                            objDGV.Top = Twips2Pixel(arrGrids(intArrayCount, 3)) - (pGRIDTABADJUST * (intChildBtnCount)) + (3 * (intChildBtnCount))

                    End Select

                    objDGV.Left = Twips2Pixel(arrGrids(intArrayCount, 4))

                    If CC(arrGrids(intArrayCount, 14)) = "T" Then
                    End If

                    ' Must follow the Top and Left settings, because the buttons are placed from
                    ' the grid's final position.
                    ResizeGridButtons(objDGV, intArrayCount)

                    lngTabHeight = 0

                    ' lngTabHeight is the container's vertical offset. For a tab, it is the
                    ' TabControl's Top plus its tab header height.
                    Select Case CC(arrGrids(intArrayCount, 14))
                        Case "F"
                            lngTabHeight = ctlPicTab.Top   'Squeeze the grid object
                        Case "T"
                            lngTabHeight = (objTC.Top + objTC.ItemSize.Height)
                    End Select

                    ' r_lngMaxHeight only ever grows, keeping the greatest bottom across all
                    ' grids. When column 0 is not "Y", room is added for the button row. For
                    ' example, 30 + 100 + 200 + 23 + 20 gives 373.
                    If arrGridProp(intArrayCount, 0) <> "Y" Then
                        If (lngTabHeight + objDGV.Top + objDGV.Height) + arrGridProp(intArrayCount, 14).Height + 20 > r_lngMaxHeight Then
                            r_lngMaxHeight = lngTabHeight + objDGV.Top + objDGV.Height + (arrGridProp(intArrayCount, 14).Height) + 20
                        End If
                    Else
                        If (lngTabHeight + objDGV.Top + objDGV.Height) > r_lngMaxHeight Then
                            r_lngMaxHeight = lngTabHeight + objDGV.Top + objDGV.Height
                        End If
                    End If
                End If
            End If

        Next

    End Sub
    ''' <summary>
    ''' Puts the visible buttons in one row 3 pixels below the grid, centred on it, with 6 pixels
    ''' between buttons. A "Y" in columns 5, 6, 0, 7 or 8 hides the matching button. The Put button
    ''' shows only when neither column 5 nor column 6 is "Y".
    ''' </summary>
    Private Sub ResizeGridButtons(ByRef r_objGrid As DataGridView, ByVal v_intGridRow As Integer)
        'Set the button positions

        Dim intCount As Integer
        Dim intBtnCount As Integer
        Dim intLeft As Long
        Dim cmdPostBtn As Button
        Dim cmdPutBtn As Button
        Dim cmdPrtBtn As Button
        Dim cmdDelBtn As Button
        Dim cmdExcBtn As Button

        cmdPostBtn = arrGridProp(v_intGridRow, 14)
        cmdPutBtn = arrGridProp(v_intGridRow, 15)
        cmdPrtBtn = arrGridProp(v_intGridRow, 16)
        cmdDelBtn = arrGridProp(v_intGridRow, 17)
        cmdExcBtn = arrGridProp(v_intGridRow, 18)

        'Count Visible Buttons 
        With r_objGrid
            intBtnCount = 0
            If arrGridProp(v_intGridRow, 5) <> "Y" Then intBtnCount = intBtnCount + 1
            If arrGridProp(v_intGridRow, 6) <> "Y" And arrGridProp(v_intGridRow, 5) <> "Y" Then intBtnCount = intBtnCount + 1
            If arrGridProp(v_intGridRow, 0) <> "Y" Then intBtnCount = intBtnCount + 1
            If arrGridProp(v_intGridRow, 7) <> "Y" Then intBtnCount = intBtnCount + 1
            If arrGridProp(v_intGridRow, 8) <> "Y" Then intBtnCount = intBtnCount + 1
            ' intLeft = 0 marks that no button has been placed yet, so the first visible button
            ' gets the centred start.
            intLeft = 0

            ' The row width is based on the Post button's width for every button. For example, 3
            ' buttons of width 75 give 81 * 3 = 243.
            intCount = (cmdPostBtn.Width + 6) * intBtnCount

            If arrGridProp(v_intGridRow, 5) <> "Y" Then
                cmdPostBtn.Top = .Top + .Height + 3
                ' For a grid at Left 10 and Width 400 with intCount 243, this gives 10 + 200 - 121
                ' = 89. The next button then goes at 89 + 75 + 6 = 170.
                intLeft = (.Left + (Int(.Width / 2) - Int(intCount / 2)))
                cmdPostBtn.Left = intLeft
            End If

            If arrGridProp(v_intGridRow, 6) <> "Y" And arrGridProp(v_intGridRow, 5) <> "Y" Then
                cmdPutBtn.Top = .Top + .Height + 3
                If intLeft = 0 Then
                    intLeft = (.Left + (Int(.Width / 2) - Int(intCount / 2)))
                Else
                    intLeft = intLeft + cmdPutBtn.Width + 6
                End If
                cmdPutBtn.Left = intLeft
            End If

            If arrGridProp(v_intGridRow, 0) <> "Y" Then
                cmdPrtBtn.Top = .Top + .Height + 3
                If intLeft = 0 Then
                    intLeft = (.Left + (Int(.Width / 2) - Int(intCount / 2)))
                Else
                    intLeft = intLeft + cmdPrtBtn.Width + 6
                End If
                cmdPrtBtn.Left = intLeft
            End If

            If arrGridProp(v_intGridRow, 7) <> "Y" Then
                cmdDelBtn.Top = .Top + .Height + 3
                If intLeft = 0 Then
                    intLeft = (.Left + (Int(.Width / 2) - Int(intCount / 2)))
                Else
                    intLeft = intLeft + cmdDelBtn.Width + 6
                End If
                cmdDelBtn.Left = intLeft
            End If
            If arrGridProp(v_intGridRow, 8) <> "Y" Then
                cmdExcBtn.Top = .Top + .Height + 3
                If intLeft = 0 Then
                    intLeft = (.Left + (Int(.Width / 2) - Int(intCount / 2)))
                Else
                    intLeft = intLeft + cmdExcBtn.Width + 6
                End If
                cmdExcBtn.Left = intLeft
            End If

        End With
    End Sub
    ''' <summary>
    ''' Skipped while the form is unloading or before the control has a parent form.
    ''' </summary>
    Private Sub ctlReference_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Not UnloadForm And Not IsNothing(Me.ParentForm) Then
            ResizeControl(0, 0)
        End If
    End Sub
    Public Property CalcHeight() As Long

        Get
            Return lngCalcHeight
        End Get
        Set(value As Long)
            ' A nonzero lngDefHeight overrides the passed value. The value is used only when the
            ' default is 0.
            lngCalcHeight = lngDefHeight
            If lngDefHeight = 0 Then
                lngCalcHeight = value
            End If

            Frame1.Height = tabReference.Top + (lngCalcHeight)
            ' The tab is kept 100 units shorter than the part of Frame1 below its top.
            tabReference.Height = Frame1.Height - tabReference.Top - 100

            ' The stored height covers Frame1 plus the detail status strip when
            ' m_blnUseDetailStatus is set. Grid-only mode measures from fraReference's top with
            ' the default height instead.
            lngCalcHeight = (Frame1.Top + Frame1.Height) + IIf(m_blnUseDetailStatus, picDetailStatus.Height, 0)
            If bolGridOnly Then
                lngCalcHeight = (lngDefHeight + fraReference.Top) + IIf(m_blnUseDetailStatus, picDetailStatus.Height, 0)
            End If

        End Set
    End Property

    Public Property CalcWidth() As Long
        Get
            Return lngCalcWidth
        End Get
        Set(value As Long)
            ' A nonzero lngDefWidth overrides the passed value. Because lngDefWidth is rewritten
            ' further down, later sets reuse that width and ignore their value.
            lngCalcWidth = lngDefWidth
            If lngCalcWidth = 0 Then
                lngCalcWidth = value
            End If
            Dim intToolBarItem As Integer
            Dim intToolBarItemCnt As Integer
            Dim lngToolBarWidth As Long
            lngToolBarWidth = 0
            intToolBarItemCnt = SWToolBar.Items.Count
            ' The width is raised to at least the total width of the visible toolbar items, so
            ' none of them is cut off.
            For intToolBarItem = 0 To intToolBarItemCnt - 1
                If SWToolBar.Items(intToolBarItem).Visible Then lngToolBarWidth = lngToolBarWidth + SWToolBar.Items(intToolBarItem).Width
            Next intToolBarItem
            If lngCalcWidth < lngToolBarWidth Then lngCalcWidth = lngToolBarWidth

            'Original
            With tabReference
                ' An extra Twips2Pixel(350) is added when IsWindowsVista is true.
                Frame1.Width = lngCalcWidth + IIf(IsWindowsVista, Twips2Pixel(350), 0)   '13 Jan 2014
                If Not bolGridOnly Then SWToolBar.Width = (Frame1.Width)
                .Width = (Frame1.Width)
                lblTitle.Width = .Width
            End With

            ' The stored result depends on the mode. Grid-only returns the default width,
            ' form-only adds grdReference's Left plus 21, and otherwise it is Frame1's right edge
            ' plus 3.
            If bolGridOnly Then
                lngCalcWidth = lngDefWidth
            ElseIf bolFormOnly Then
                lngCalcWidth = Frame1.Width + grdReference.Left + (7 * 3)
            Else
                lngCalcWidth = Frame1.Left + Frame1.Width + 3
            End If

            ' The stored default excludes the IsWindowsVista extra, so that extra is not added
            ' twice on the next set.
            lngDefWidth = Frame1.Width - IIf(IsWindowsVista, Twips2Pixel(350), 0)

            ' cmdExit2 is centred on Frame1 using cmdExit's width and height, not its own.
            cmdExit2.Left = Frame1.Left + (Frame1.Width \ 2) - (cmdExit.Width \ 2)
            cmdExit2.Top = Frame1.Top + (Frame1.Height \ 2) - (cmdExit.Height \ 2)
        End Set
    End Property
    Private Sub picSplitter_MouseDown(sender As Object, e As MouseEventArgs) Handles picSplitter.MouseDown

        ' Dragging the splitter is only allowed when the parent form is not maximized.
        If Me.ParentForm.WindowState <> FormWindowState.Maximized Then
            spVSet.SplitOn = True
        End If

    End Sub
    Private Sub picSplitter_MouseMove(sender As Object, e As MouseEventArgs) Handles picSplitter.MouseMove
        If spVSet.SplitOn Then
            ' The splitter follows the mouse's X offset and is redrawn 2 pixels wide at the full
            ' control height.
            picSplitter.SetBounds(picSplitter.Left + e.X, 0, 2, Me.Height)
        End If
    End Sub

    Private Sub picSplitter_MouseUp(sender As Object, e As MouseEventArgs) Handles picSplitter.MouseUp
        If spVSet.SplitOn Then
            If Me.ParentForm.WindowState <> FormWindowState.Maximized Then
                ' The new layout is applied only on release. SplitOn is cleared only when the form
                ' is not maximized.
                ResizeControl(e.X, e.Y)
                spVSet.SplitOn = False
            End If
        End If
    End Sub

End Class
