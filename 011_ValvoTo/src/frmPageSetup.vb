''' <summary>
''' Page setup dialog over the caller's Arrayset: Form_Load copies the Heading, PageSize and
''' PageOrient fields and Copies into the controls, and cmdOK_Click writes them back and sets
''' OK2Save. The caller must set m_arsQBProperties and Copies before showing the form, then check
''' OK2Save, since Cancel closes without writing.
''' </summary>
Public Class frmPageSetup
#Region "Public Variables"
    Public m_arsQBProperties As CommonDBLayer.Arrayset 'Holds page setup in elements defined in QueryDef Property 
    Public Copies As Integer
    Public OK2Save As Boolean
#End Region
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        OK2Save = True
        With m_arsQBProperties
            .DefField("Heading").Value(-1) = txtHeading.Text
            Copies = CInt(txtCopies.Value)
            .DefField("PageSize").Value(-1) = IIf(optLetter.Checked, "L", "E")
            .DefField("PageOrient").Value(-1) = IIf(optPortrait.Checked, "P", "L")
        End With
        Me.Close()
    End Sub
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stays False unless cmdOK_Click runs, so closing by Cancel or the window reads as no
        ' save.
        OK2Save = False
        With m_arsQBProperties
            txtHeading.Text = CStr(.DefField("Heading").Value(-1))
            txtCopies.Value = Copies
            ' Any value other than "L", such as the "E" that cmdOK_Click stores, selects Legal.
            If .DefField("PageSize").Value(-1) = "L" Then
                optLetter.Checked = True
                optLegal.Checked = False
            Else
                optLetter.Checked = False
                optLegal.Checked = True
            End If
            If .DefField("PageOrient").Value(-1) = "P" Then
                optPortrait.Checked = True
                optLandscape.Checked = False
            Else
                optPortrait.Checked = False
                optLandscape.Checked = True
            End If
        End With
    End Sub
End Class
