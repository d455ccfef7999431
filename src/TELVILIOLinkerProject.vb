''' <summary>
''' The kinds of file a project lists.
''' </summary>
Public Enum TelvilioFileType
    Executable
    Library
End Enum

''' <summary>
''' A merge project, saved as a .telvilio file (XML) by SaveProject and read back by LoadProject.
''' </summary>
Public Class TELVILIOLinkerProject
    Public Property Files As New List(Of essfiles)
    Public Property assemblymembers As New AssemblyMembersCollection
    Public Property SignWithKey As Boolean
    Public Property DelayedSign As Boolean
    Public Property GenerateLog As Boolean
    Public Property Debug As Boolean
    Public Property LastSaved As DateTime
    Public Property CreateDate As DateTime
    Public Property MainAssemblyName As String
    Public Property StrongNameKeyFile As String
    Public Property OutputAssembly As String
    Public Property LogFileName As String
End Class
