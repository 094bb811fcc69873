''' <summary>
''' The values both forms share: the program's folder, the compiler, the licence checks and
''' the list editor's position and chosen module.
''' </summary>
Module Globals
    Public APIPath As String
    Public MYC As cNetCompiler
    Public MYUSERREG As New cOTHERUSERREG
    Public ListPosition As Integer
    Public ChosenModule As String
End Module
