' Lays out the reference user control when its size changes: it places the splitter between the
' grid side and the form side, sizes the main tab strip and its pages, then fits user-defined
' fields and grids to the bottom of their containers. ResizeControl does the outer layout and
' calls ResizeUDFControls last. ResizeUDFControls reads per-field rows from arrFieldProp and
' per-grid rows from arrGridProp, where column 44 holds the field's control, column 45 its label
' and column 35 = "Y" marks it for bottom fitting. Layout is suspended around the work except in
' wizard mode.
Option Strict Off
Option Explicit On

Partial Public Class ctlReference
  Inherits System.Windows.Forms.UserControl

#Region "Declarations"

#End Region

  ''' <summary>
  ''' Does nothing until lngCalcWidth and lngCalcHeight are both positive. X is passed on to
  ''' spVSet.ResizePanes. A non-zero Y leaves the splitter where it is and widens the parent form to
  ''' fit the splitter instead.
  ''' </summary>
  Public Sub ResizeControl(Optional ByVal X As Single = 0, Optional ByVal Y As Single = 0)
    'used when resizing screen in design to show form at 70%
    If lngCalcWidth > 0 And lngCalcHeight > 0 Then
      If UseAsWizard = False Then 'S0440
        'no point in doing if using resize control as will be seen
        On Error Resume Next
        Me.SuspendLayout()
        On Error GoTo 0
      End If

      If bolGridOnly Then
        picSplitter.Left = Me.Width - 6
      End If
      If bolFormOnly Then
        picSplitter.Left = 0
      End If
      If Not bolFormOnly And Not bolGridOnly Then
        ' Pulls the splitter back inside the calculated width, e.g. lngCalcWidth 500, splitter
        ' width 6, left 498 gives left 494.
        If (lngCalcWidth - (picSplitter.Left + picSplitter.Width)) < 0 Then
          picSplitter.Left = CInt(lngCalcWidth - picSplitter.Width)
        End If
      End If
      If picSplitter.Left < 0 Then
        picSplitter.Left = 3
      End If
      If Not bolGridOnly Then

        If Not bolFormOnly Then
          If Y = 0 Then
            ' If Me.Width is 1000, lngDefWidth 600 and the 400-twip margin comes to 27 pixels, the
            ' splitter lands at 373; the 50-twip floor stops it reaching the left edge.
            picSplitter.Left = Max(Me.Width - lngDefWidth - Twips2Pixel(400), Twips2Pixel(50))
          Else
            'compensate for page2 with selected fields
            Me.ParentForm.Width = CInt(picSplitter.Left + lngDefWidth + Twips2Pixel(400))
          End If
        End If

        ' Enforces a minimum form width, but only for a Normal window, so a maximized or minimized
        ' form is left alone.
        If Me.ParentForm.Width < lngDefWidth + Twips2Pixel(400) Then
          If Me.ParentForm.WindowState = FormWindowState.Normal Then
            Me.ParentForm.Width = CInt(lngDefWidth + Twips2Pixel(400))
          End If
        End If

      End If
      ' In wizard mode no vertical border allowance is taken off the height.
      spVSet.ScaleHeight = Me.Height - IIf(Not UseAsWizard, BordersVertical, 0) - Twips2Pixel(30)
      spVSet.ScaleWidth = Me.Width - BordersHorizontal
      spVSet.ResizePanes(X)

      tabReference.Width = Max(Frame1.Width - BordersHorizontal, 0)
      tabReference.Height = Max(Frame1.Height - tabReference.Top - Twips2Pixel(30) _
                    - IIf(m_blnUseDetailStatus, picDetailStatus.Height, 0), 0)

      ' With a single tab, the header is shrunk to a 1-pixel button strip and pnlReference is
      ' shown 30 twips beyond each edge, so the page looks like a plain frame.
      If tabReference.TabCount = 1 Then
        tabReference.Height = tabReference.Height - 2
        tabReference.Appearance = TabAppearance.Buttons
        tabReference.SizeMode = TabSizeMode.Fixed
        tabReference.ItemSize = New System.Drawing.Size(0, 1)
        pnlReference.Visible = True
        pnlReference.SetBounds(tabReference.Left - Twips2Pixel(30), tabReference.Top - Twips2Pixel(30), tabReference.Width + Twips2Pixel(60), tabReference.Height + Twips2Pixel(60))
      Else
        ' Splits the width evenly and takes one pixel per tab, e.g. width 400 with 3 tabs gives
        ' Int(133.3) - 3 = 130.
        Dim lngTabWidth As Integer = Max(Int(tabReference.Width / tabReference.TabCount) - tabReference.TabCount, 0)
        tabReference.ItemSize = New System.Drawing.Size(lngTabWidth, Twips2Pixel(270))
        pnlReference.Visible = False
      End If
      Dim intCount As Object
      For intCount = 0 To tabReference.TabPages.Count - 1
        tabReference.TabPages.Item(intCount).Width = tabReference.Width - BordersHorizontal
        tabReference.TabPages.Item(intCount).Height = Max(tabReference.Height - tabReference.TabPages.Item(intCount).Top - Twips2Pixel(45), 0)
      Next

      If bolGridOnly Then
        fraReference.Top = IIf(Not UseAsWizard, BordersVertical, 0) + Twips2Pixel(30)
        fraReference.Height = Max(fraReference.Height - IIf(Not UseAsWizard, BordersVertical, 0) - 2, 0)
        fraReference.Width = Max(fraReference.Width - Int(BordersHorizontal / 2), 0)
      End If

      ' Runs after the tab pages are sized, because the field layout measures against their parent
      ' heights.
      ResizeUDFControls()

      If UseAsWizard = False Then 'S0440
        On Error Resume Next
        Me.ResumeLayout()
        On Error GoTo 0 'S0440
      End If
    End If
  End Sub

  ''' <summary>
  ''' Works in two passes, containers first, so that fields inside them are measured against parents
  ''' that have already been resized; grids follow.
  ''' </summary>
  Private Sub ResizeUDFControls()

    If IsNothing(arrFieldProp) Then Exit Sub

    Dim lngLWidth As Long
    Dim intUBound As Integer

    Dim intRowIdx As Integer

    intUBound = UBound(arrFieldProp)
    Dim CurControl As Control
    Dim CurGrid As DataGridView
    Dim CurLabel As Label

    ' DO CONTROLS FIRST, THEN LABELS

    For intRowIdx = 0 To intUBound
      ' An empty column 44 means no control exists for the row, so it is skipped.
      If Not IsNothing(arrFieldProp(intRowIdx, 44)) Then
        If arrFieldProp(intRowIdx, 35) = "Y" Then
          ' The bottom gap defaults to 2 pixels here, 6 for fields and 7 for grids; a positive
          ' column 36 replaces it with a twips value converted to pixels.
          lngLWidth = 2

          If arrFieldProp(intRowIdx, 36) > 0 Then
            lngLWidth = Twips2Pixel(arrFieldProp(intRowIdx, 36))
          End If

          CurControl = arrFieldProp(intRowIdx, 44)

          Select Case arrFieldProp(intRowIdx, 1)

            Case "T" 'tab control
              Dim CurTab As TabControl
              CurTab = CType(CurControl, TabControl)
              'width is handled by Page_Resize (Me_Resize) and PagePanes_Resize
              CurTab.Height = Max(CurControl.Parent.Height - CurControl.Top - lngLWidth, 0)
              ' In form-only mode the width is also set, keeping the right margin equal to the
              ' left one (Left * 2).
              If bolFormOnly Then CurTab.Width = Max(CurControl.Parent.Width - CurControl.Left * 2, 0)

              Dim lngTabIdx As Integer

              For lngTabIdx = 0 To CurTab.TabPages.Count - 1
                CurTab.TabPages.Item(lngTabIdx).Height = Max(CurTab.Height - CurTab.TabPages.Item(lngTabIdx).Top - 3, 0)
                If bolFormOnly Then CurTab.TabPages.Item(lngTabIdx).Width = Max(CurTab.Width - CurTab.TabPages.Item(lngTabIdx).Left * 2, 0)
              Next lngTabIdx

            Case "F" 'frame control

              CurControl.Height = Max(CurControl.Parent.Height - CurControl.Top - lngLWidth, 0)
              If bolFormOnly Then CurControl.Width = Max(CurControl.Parent.Width - CurControl.Left * 2, 0)

          End Select
        End If
      End If
    Next

    intUBound = UBound(arrFieldProp)
    For intRowIdx = 0 To intUBound
      If Not IsNothing(arrFieldProp(intRowIdx, 44)) Then
        ' And binds tighter than Or, so a row passes if its type is in the list, or if it is "U"
        ' with NC of column 43 equal to 0.
        If InStr("P|O|H|L|C|N|S|A|D|M", arrFieldProp(intRowIdx, 1)) > 0 _
            Or arrFieldProp(intRowIdx, 1) = "U" And NC(arrFieldProp(intRowIdx, 43)) = 0 Then
          If arrFieldProp(intRowIdx, 35) = "Y" Then
            lngLWidth = 6

            If arrFieldProp(intRowIdx, 36) > 0 Then
              lngLWidth = Twips2Pixel(arrFieldProp(intRowIdx, 36))

            End If
            CurControl = arrFieldProp(intRowIdx, 44)

            Select Case arrFieldProp(intRowIdx, 1)
              ' Pictures and hyperlinks stretch to the parent's bottom; the types in the next case
              ' keep their position.
              Case "P", "M" 'picture controls and hyperlinks
                CurControl.Height = Max(CurControl.Parent.Height - CurControl.Top - lngLWidth, 0)
                If bolFormOnly Then CurControl.Width = Max(CurControl.Parent.Width - CurControl.Left * 2, 0)
              Case "U", "O", "H", "L", "C", "N", "S", "A", "D"
              Case Else
                CurControl.Top = Max(CurControl.Parent.Height - CurControl.Height - lngLWidth, 0)
            End Select

            If Not IsNothing(arrFieldProp(intRowIdx, 45)) Then
              CurLabel = arrFieldProp(intRowIdx, 45)
              ' For "M" with column 29 = "N", the label sits SnapToIncr above the control;
              ' otherwise its top is SnapToIncr below the control's top.
              If (arrFieldProp(intRowIdx, 1) = "M" And arrFieldProp(intRowIdx, 29) = "N") Then
                CurLabel.Top = CurControl.Top - CurLabel.Height - SnapToIncr
              Else
                CurLabel.Top = CurControl.Top + SnapToIncr
              End If
            End If
          End If
        End If
      End If
    Next

    If Not IsNothing(arrGridProp) Then
      intUBound = UBound(arrGridProp)
      For intRowIdx = 0 To intUBound
        If arrGridProp(intRowIdx, 10) = "Y" Then
          CurGrid = arrGridProp(intRowIdx, 13)
          lngLWidth = 7
          ' For grid type "N", the gap reserves room for the column 14 control plus 9 pixels, e.g.
          ' a 23-pixel control gives 32. Otherwise column 11 is used as pixels with no twips
          ' conversion.
          If arrGridProp(intRowIdx, 0) = "N" Then
            lngLWidth = arrGridProp(intRowIdx, 14).Height + 3 + 6
          Else
            If arrGridProp(intRowIdx, 11) > 0 Then
              lngLWidth = arrGridProp(intRowIdx, 11)
            End If
          End If
          CurGrid.Height = Max(CurGrid.Parent.Height - CurGrid.Top - lngLWidth, 0)
          If bolFormOnly Then CurGrid.Width = Max(CurGrid.Parent.Width - CurGrid.Left * 2, 0)

          ' The grid's buttons are placed only after the grid's final size is set.
          ResizeGridButtons(CurGrid, intRowIdx)

        End If
      Next
    End If

  End Sub

End Class
