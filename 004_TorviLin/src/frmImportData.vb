Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Imports a comma-separated file into the screen's table: the first line names the columns, each
''' further line is one record. Each record goes to the host's JustBeforeImportOfEachRecord handlers
''' as the table's fields, filled from the file where it names them, which may change it or skip it, and is
''' then added through an Arrayset.
''' </summary>
Public Class frmImportData
    Inherits Form

    Public RefParent As ctlReference
    Public objSWCommonDB As CommonDBLayer.clsCommonDBLayer
    Public objRefCommonDB As CommonDBLayer.clsCommonDBLayer
    Public MyIcon As Icon
    Public DBType As Integer
    Public TableNumber As Long
    Public TableName As String
    Public DataHasBeenImported As Boolean

    Private Sub frmImportData_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim dlgOpen As New OpenFileDialog With {.Filter = "Text files (*.csv;*.txt)|*.csv;*.txt|All files (*.*)|*.*", .Title = "Import into " & TableName}
        Icon = MyIcon
        If dlgOpen.ShowDialog(Me) = DialogResult.OK Then ImportFile(dlgOpen.FileName)
        Close()
    End Sub

    Public Function ImportFile(ByVal v_strFileName As String) As Long
        Dim rsTable As CommonDBLayer.Arrayset = Nothing
        Dim arrNames() As String
        Dim arrValues() As String
        Dim objSW As clsSW
        Dim blnContinue As Boolean
        Dim i As Integer
        If Not objSWCommonDB.OpenArraySet("SELECT * FROM " & TableName & " WHERE 1 = 0", rsTable) Then Return 0
        rsTable.TableName = TableName
        Using prsFile As New TextFieldParser(v_strFileName)
            prsFile.SetDelimiters(",")
            prsFile.HasFieldsEnclosedInQuotes = True
            If prsFile.EndOfData Then Return 0
            arrNames = prsFile.ReadFields()
            Do While Not prsFile.EndOfData
                arrValues = prsFile.ReadFields()
                objSW = New clsSW
                For Each objTableField As CommonDBLayer.Field In rsTable.Fields
                    objSW.Fields.Add(New SWField With {.Name = objTableField.Name}, objTableField.Name)
                Next
                For i = 0 To Math.Min(UBound(arrNames), UBound(arrValues))
                    If objSW.Fields.Contains(Trim(arrNames(i))) Then objSW(Trim(arrNames(i))).Value = arrValues(i)
                Next
                blnContinue = True
                RefParent.WrapJustBeforeImportOfEachRecord(TableNumber, objSW, blnContinue)
                If blnContinue Then
                    rsTable.AddNew()
                    For Each objField As SWField In objSW.Fields
                        rsTable(objField.Name).Value = IIf(Len(CStr(objField.Value)) = 0, Nothing, objField.Value)
                    Next
                    rsTable.AddToDB()
                    ImportFile += 1
                End If
            Loop
        End Using
        DataHasBeenImported = ImportFile > 0
    End Function

End Class
