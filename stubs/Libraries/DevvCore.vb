' Stand-in for the Devv.Core library, which no registry serves: the members TELVILIO calls.
Imports System.IO
Imports System.Reflection
Imports System.Xml.Serialization

Namespace Devv.Core.Utils

    Public NotInheritable Class IOUtil
        ''' <summary>
        ''' Whether the text is a usable file path: not empty, no invalid characters, a file name.
        ''' </summary>
        Public Shared Function ValidatePath(ByVal path As String) As Boolean
            If String.IsNullOrEmpty(path) OrElse path.Trim.Length = 0 Then Return False
            If path.IndexOfAny(IO.Path.GetInvalidPathChars()) > -1 Then Return False
            Dim name As String = IO.Path.GetFileName(path)
            Return name.Length > 0 AndAlso name.IndexOfAny(IO.Path.GetInvalidFileNameChars()) = -1
        End Function
    End Class

    Public NotInheritable Class AssemblyUtil
        ''' <summary>
        ''' The version as major.minor, with the build and revision only when they are not zero.
        ''' </summary>
        Public Shared Function GetFriendlyVersion(ByVal assembly As Assembly) As String
            Dim v As Version = assembly.GetName().Version
            If v.Revision > 0 Then Return v.ToString(4)
            If v.Build > 0 Then Return v.ToString(3)
            Return v.ToString(2)
        End Function
    End Class

    Public NotInheritable Class Loader
        ''' <summary>
        ''' Writes the object to the file as XML. The flag is kept for the callers' form.
        ''' </summary>
        Public Shared Sub SaveConfigFile(Of T)(ByVal obj As T, ByVal fileName As String, ByVal flag As Boolean)
            Using stream As New FileStream(fileName, FileMode.Create)
                Dim serializer As New XmlSerializer(GetType(T))
                serializer.Serialize(stream, obj)
            End Using
        End Sub

        Public Shared Sub LoadConfigFile(Of T)(ByVal fileName As String, ByVal flag As Boolean, ByRef obj As T)
            Using stream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                Dim serializer As New XmlSerializer(GetType(T))
                obj = CType(serializer.Deserialize(stream), T)
            End Using
        End Sub
    End Class

    Public NotInheritable Class Status
        Public Enum MessageType
            Build
            Line
            Parse
            Blank
            Roundup
            ErrorMessage
        End Enum
    End Class

End Namespace

Namespace Devv.Core.Erroo

    Public NotInheritable Class ErrorHandler
        Public Shared Sub Handle(ByVal exception As Exception)
            MessageBox.Show(exception.Message, exception.GetType().Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
    End Class

End Namespace
