' The settings that the menu program fills before it opens the screen.
Public Module DLLModule
    Public sComponentPath As String
    Public sMenudesc As String
    Public sCompName As String
    Public sUserId As String
    Public sAccess As String
End Module
