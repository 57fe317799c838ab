' Adds to the form class a nested enumeration with two members, Backup and Restore.
Imports VB = Microsoft.VisualBasic
Partial Class frmBackupRestoreWizard
    Inherits System.Windows.Forms.Form

#Region " Constants, Enums, Delegates, Events, etc ... "


    Public Enum WizardTypeType
        ''' <summary>
        ''' Numbering starts at one, so an unassigned variable of this type holds zero and matches
        ''' neither member.
        ''' </summary>
        Backup = 1
        Restore = 2
    End Enum

#End Region

#Region " Variables and Objects "


#End Region

End Class
