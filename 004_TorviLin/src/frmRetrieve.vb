' Shows a confirmation dialog for how many rows to retrieve. The caller sets MaxRows, which fills
' the text box and records that value as the starting count. On OK, the form hides at once unless
' the user raised the count above that starting value, in which case a Yes/No warning decides.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Public Class frmRetrieve
    Private lngBegRows As Long
    Private Sub frmRetrieve_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ctlhBMP As Bitmap
        ' Magenta pixels of the error icon are made transparent before the image is put back.
        ctlhBMP = pctError.Image
        ctlhBMP.MakeTransparent(Color.Magenta)
        pctError.Image = ctlhBMP
        Beep()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim intMsgBoxAnswer As Integer = vbNo
        ' For example, with MaxRows set to 500, typing 2000 brings up the warning, while typing
        ' 300 hides the form at once.
        If lngBegRows < NC(lngMaxRows.Text) Then
            intMsgBoxAnswer = _
            MsgBox("Retrieving " & NC(lngMaxRows.Text) & " records may cause system errors depending on your hardware configuration!" & Chr(13) & _
            "Any errors you experience will not be the result of the current application!" & Chr(13) & _
            "If you experience errors please contact your hardware vendor!" & Chr(13) & Chr(13) & "CONTINUE?", _
            MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        Else
            intMsgBoxAnswer = vbYes
        End If
        ' On No the form stays open so the user can lower the count.
        If intMsgBoxAnswer = vbYes Then Me.Hide()
    End Sub

    Public Property MaxRows() As Long
        Get
            MaxRows = NC(lngMaxRows.Text)
        End Get
        Set(ByVal Value As Long)
            lngMaxRows.Text = CStr(Value)
            ' Keeps the value given by the caller as the baseline that cmdOK_Click compares
            ' against.
            lngBegRows = Value
        End Set
    End Property
    Public WriteOnly Property MaxRecords() As Object
        Set(ByVal Value As Object)
            lblMaxRecords.Text = VB.Str(Value)
        End Set
    End Property

End Class
