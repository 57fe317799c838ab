''' <summary>
''' Classification (toolbar): lists the hazardous materials whose UN number or name holds the text entered, with
''' their class, subsidiary risks and packing group, for each regulation the licence covers.
''' </summary>
Public Class frmClassification
    Inherits System.Windows.Forms.Form

    Public WithEvents lblFind As New Label With {.Location = New Point(12, 16), .AutoSize = True, .Text = "UN Number or Name:"}
    Public WithEvents txtFind As New TextBox With {.Location = New Point(130, 12), .Size = New Size(250, 20)}
    Public WithEvents cmdFind As New Button With {.Location = New Point(390, 10), .Size = New Size(80, 25), .Text = "&Find"}
    Public WithEvents grdHazmat As New DataGridView With {.Location = New Point(12, 44), .Size = New Size(640, 300), .ReadOnly = True,
        .AllowUserToAddRows = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}

    Public Sub New()
        MyBase.New()
        Me.Text = "Classification"
        Me.ClientSize = New Size(664, 356)
        Me.Controls.AddRange(New Control() {lblFind, txtFind, cmdFind, grdHazmat})
        ' AcceptButton lets Enter in the search box run the same search as the Find button.
        Me.AcceptButton = cmdFind
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        Dim ds As DataSet = Nothing
        ' The trimmed text is wrapped in % so LIKE matches it anywhere in the UN number or name;
        ' blank input gives "%%", which matches every row with a non-null value in either field.
        Dim strFind As String = "%" & Trim(txtFind.Text) & "%"
        ' RegType 0 is always included, and each licence flag adds its digit, e.g. 49 CFR plus IMO
        ' gives "0,1,3"; only these fixed digits enter the SQL text.
        Dim strRegTypes As String = "0" & IIf(Sys.g_bln49CFR, ",1", "") & IIf(Sys.g_blnIATA, ",2", "") & IIf(Sys.g_blnIMO, ",3", "") & IIf(Sys.g_blnTDG, ",4", "")

        ' The same pattern fills both placeholders; if the query fails, the grid keeps its earlier
        ' rows.
        If Sys.objHazCommonDB.OpenDataSet("SELECT RegType, UNNum, MaterialFullName, Class, Subsidiary, Subsidiary2, PKGroup, Labels FROM Hazmat " &
                                         "WHERE RegType IN (" & strRegTypes & ") AND (UNNum LIKE ? OR MaterialFullName LIKE ?) ORDER BY UNNum, RegType", ds, "Hazmat", strFind, strFind) Then
            grdHazmat.DataSource = ds.Tables("Hazmat")
        End If
    End Sub

End Class
