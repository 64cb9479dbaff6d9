''' <summary>
''' The Search Group editor: FrmScanGroupEditor's form and code, pointed at the search group file.
''' </summary>
Public Class frmSearchGroupEditor
    Inherits FrmScanGroupEditor

    Protected Overrides Sub SelectFile()
        Text = "SEARCH GROUP EDITOR"
        Groups = SearchGroups
        Header = SearchGroupFileHD
        FilePath = SearchGroupFilePath
    End Sub
End Class
