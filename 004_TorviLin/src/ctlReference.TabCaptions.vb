' Sizes the reference grid to its frame and rebuilds the tab strip from the RefTab rows linked to
' TableNumber. Every tab page it builds accepts drops and sends drag-enter, drop and mouse-up to
' the shared PASS_ handlers.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports CommonDBLayer

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    Private Sub fraReference_Resize(sender As Object, e As EventArgs) Handles fraReference.Resize

        grdReference.Width = fraReference.Width
        ' The status picture takes the bottom strip, so a 300-high frame with a 20-high status
        ' picture leaves a grid 280 high.
        grdReference.Height = fraReference.Height - picStatus.Height

    End Sub

    Private Sub AssignTabCaptions()

        Dim rsPartTabs As Arrayset = Nothing
        ' Ordering by TabID puts the tabs left to right in TabID order.
        Dim SQL As String = "SELECT TabDescription, TabID AS TabNumber FROM RefTab WHERE Tab_LinkID = " & TableNumber & " ORDER BY TabID"
        Dim myTab As TabPage
        Dim intCurrentTab As Integer
        Dim strTabCaption As String

        ' Because the pages are cleared first, a failed query leaves no tabs at all rather than
        ' the previous ones.
        tabReference.TabPages.Clear()

        If (objRefCommonDB.OpenArraySet(SQL, rsPartTabs)) Then
            If Not rsPartTabs.IsEmptySet Then

                Do While Not rsPartTabs.EOF

                    'New tab page object
                    myTab = New TabPage
                    myTab.AllowDrop = True
                    strTabCaption = CStr(rsPartTabs.DefField("TabDescription").Value)
                    myTab.Text = strTabCaption
                    ' Each page name is built from the row's position in the set.
                    myTab.Name = "tabMain" & rsPartTabs.AbsolutePosition
                    intCurrentTab = CInt(rsPartTabs.DefField("TabNumber").Value)

                    AddHandler myTab.DragEnter, AddressOf PASS_DragEnter
                    AddHandler myTab.DragDrop, AddressOf PASS_DragDrop
                    AddHandler myTab.MouseUp, AddressOf PASS_MouseUp

                    tabReference.TabPages.Add(myTab)

                    rsPartTabs.MoveNext()

                Loop

            Else

                'No tabs for this table

                'New tab page object
                myTab = New TabPage
                ' With no RefTab rows, one blank page is still added, so the strip keeps a page
                ' that takes drops.
                myTab.AllowDrop = True
                myTab.Text = ""
                myTab.Name = "TabMain0"

                AddHandler myTab.DragEnter, AddressOf PASS_DragEnter
                AddHandler myTab.DragDrop, AddressOf PASS_DragDrop
                AddHandler myTab.MouseUp, AddressOf PASS_MouseUp

                tabReference.TabPages.Add(myTab)

            End If
        End If

    End Sub

End Class
