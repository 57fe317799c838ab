''' <summary>
''' Opens the help file (hazhelp.chm in the program folder) at a topic, or at its contents when the
''' topic is blank.
''' </summary>
Public Module HelpFile

    Public Sub ShowHelp(ByVal r_objParent As Control, ByVal r_objToolTip As ToolTip, ByVal v_strHelpContextID As String, Optional ByVal v_blnFlag1 As Boolean = False, Optional ByVal v_blnFlag2 As Boolean = False)
        Dim strHelpFile As String = AppPath() & "\hazhelp.chm"

        If Len(Trim(v_strHelpContextID)) = 0 Then
            Help.ShowHelp(r_objParent, strHelpFile)
        Else
            Help.ShowHelp(r_objParent, strHelpFile, HelpNavigator.TopicId, Trim(v_strHelpContextID))
        End If
    End Sub

End Module
