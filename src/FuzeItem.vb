Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl

Public Class AssemblyMembersCollection
    Inherits CollectionBase
    Implements ICustomTypeDescriptor
    Public Sub Add(ByVal assem As assemblymember)
        List.Add(assem)
    End Sub
    ''' <summary>
    ''' CollectionBase throws ArgumentException when the member is not in the list.
    ''' </summary>
    Public Sub Remove(ByVal assem As assemblymember)
        List.Remove(assem)
    End Sub
    Default Public ReadOnly Property Item(ByVal index As Integer) As assemblymember
        Get
            Return CType(List.Item(index), assemblymember)
        End Get
    End Property

#Region " Implementation of ICustomTypeDescriptor "

    Public Function GetClassName() As String Implements ICustomTypeDescriptor.GetClassName
        ' Passing True makes TypeDescriptor use the default reflection description and not call
        ' back into this descriptor, which would otherwise recurse without end. The same holds for
        ' every method in this region.
        Return TypeDescriptor.GetClassName(Me, True)
    End Function
    Public Function GetAttributes() As System.ComponentModel.AttributeCollection _
                     Implements ICustomTypeDescriptor.GetAttributes
        Return TypeDescriptor.GetAttributes(Me, True)
    End Function
    Public Function GetComponentName() As String Implements ICustomTypeDescriptor.GetComponentName
        Return TypeDescriptor.GetComponentName(Me, True)
    End Function
    Public Function GetConverter() As System.ComponentModel.TypeConverter _
                        Implements ICustomTypeDescriptor.GetConverter
        Return TypeDescriptor.GetConverter(Me, True)
    End Function
    Public Function GetDefaultEvent() As System.ComponentModel.EventDescriptor _
                        Implements ICustomTypeDescriptor.GetDefaultEvent
        Return TypeDescriptor.GetDefaultEvent(Me, True)
    End Function
    Public Function GetDefaultProperty() As System.ComponentModel.PropertyDescriptor _
                        Implements ICustomTypeDescriptor.GetDefaultProperty
        Return TypeDescriptor.GetDefaultProperty(Me, True)
    End Function
    Public Function GetEditor(ByVal editorBaseType As System.Type) As Object _
                     Implements ICustomTypeDescriptor.GetEditor
        Return TypeDescriptor.GetEditor(Me, editorBaseType, True)
    End Function
    Public Function GetEvents(ByVal attributes() As System.Attribute) As System.ComponentModel.EventDescriptorCollection _
                        Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, attributes, True)
    End Function
    Public Function GetEvents() As System.ComponentModel.EventDescriptorCollection _
                        Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, True)
    End Function
    ''' <summary>
    ''' Every property descriptor resolves against the collection itself, not against a contained
    ''' member.
    ''' </summary>
    Public Function GetPropertyOwner(ByVal pd As System.ComponentModel.PropertyDescriptor) As Object _
                        Implements ICustomTypeDescriptor.GetPropertyOwner
        Return Me
    End Function

    ''' <summary>
    ''' The attribute filter is ignored; the result is the same as the unfiltered overload.
    ''' </summary>
    Public Function GetProperties(ByVal attributes() As System.Attribute) As System.ComponentModel.PropertyDescriptorCollection _
                     Implements ICustomTypeDescriptor.GetProperties
        Return GetProperties()
    End Function
    Public Function GetProperties() As System.ComponentModel.PropertyDescriptorCollection _
                        Implements ICustomTypeDescriptor.GetProperties
        Dim pdc As New PropertyDescriptorCollection(Nothing)
        For i As Integer = 0 To List.Count - 1
        Next i
        Return pdc
    End Function

#End Region
End Class

Public Class DirectoryCrawler
    Public Function FindAssemblyPath(ByVal assemblyname As String) As String
        Dim result As String = String.Empty

        Try
            Dim mscorlibpath As String = RuntimeEnvironment.GetRuntimeDirectory()
            If Directory.Exists(mscorlibpath) Then
                Dim [lib] As String() = Directory.GetFiles(mscorlibpath)
                If [lib].Length > 0 Then
                    result = [lib](0)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error finding directory: " & ex.Message)
        End Try
        Return result
    End Function
End Class
Public Class TreeviewUtils
    ''' <summary>
    ''' Read once, when the class is first used. It is the search root for framework libraries.
    ''' </summary>
    Private Shared FrameWorkPath As String = RuntimeEnvironment.GetRuntimeDirectory()
    Public Shared AssemblyList As New List(Of String)
    Public Shared nodes As List(Of TreeNode)
    ''' <summary>
    ''' Depends on FlattenDepth putting the main program's node first. That node's text must be a
    ''' full file path, since its folder is the search base. An empty tree throws on nodes(0).
    ''' </summary>
    Public Shared Function GetAssemblyList(ByVal tree As TreeView, ByVal includeframework As Boolean) As List(Of String)
        ' AssemblyList and nodes are shared and rebuilt on every call. The Distinct copy returned
        ' below is separate from AssemblyList.
        AssemblyList.Clear()
        nodes = TreeviewUtils.FlattenDepth(tree)
        ' The main program is always kept, lowercased, whatever includeframework is.
        AssemblyList.Add(nodes(0).Text.ToLower())

        For i As Integer = 1 To nodes.Count - 1
            Dim name As String = nodes(i).Text
            Dim assemblypath As String = FindFullPath(nodes(0).Text.ToLower(), name.ToLower())
            If assemblypath.Length > 0 Then
                ' With includeframework off, nodes whose ImageIndex is 1 are left out even when
                ' found.
                If includeframework = True Then
                    AssemblyList.Add(assemblypath)
                ElseIf (Not nodes(i).ImageIndex = 1) Then
                    AssemblyList.Add(assemblypath)
                End If
            Else
                Dim bfound As Boolean = False

                Dim dirinfo As New DirectoryInfo(Path.GetDirectoryName(nodes(0).Text))
                Dim files As FileInfo() = dirinfo.GetFiles(Path.GetFileName(name.ToLower() + ".dll"), SearchOption.AllDirectories)
                For Each file As FileInfo In files
                    If includeframework = True Then
                        AssemblyList.Add(file.FullName)
                    ElseIf (Not nodes(i).ImageIndex = 1) Then
                        AssemblyList.Add(file.FullName)
                    End If

                    bfound = True
                    Exit For
                Next

                If bfound = False Then
                    dirinfo = New DirectoryInfo(FrameWorkPath)
                    files = dirinfo.GetFiles(Path.GetFileName(name.ToLower() + ".dll"), SearchOption.AllDirectories)
                    For Each file As FileInfo In files
                        If includeframework = True Then
                            AssemblyList.Add(file.FullName)
                        ElseIf (Not nodes(i).ImageIndex = 1) Then
                            AssemblyList.Add(file.FullName)
                        End If
                        bfound = True
                        Exit For
                    Next
                End If
            End If
        Next
        ' Distinct drops repeated paths, for example a library referenced from several branches of
        ' the tree. The comparison is case-sensitive, so the same file spelled in two cases stays
        ' twice.
        Return AssemblyList.Distinct.ToList()
    End Function
    ''' <summary>
    ''' The rule is added to the folder's existing rules and replaces none of them. This constructor
    ''' sets no inheritance flags, so files and subfolders inside do not receive the rule. The
    ''' caller needs the right to change the folder's permissions.
    ''' </summary>
    Public Shared Sub AddDirectorySecurity(ByVal FileName As String, ByVal Account As String, ByVal Rights As FileSystemRights, ByVal ControlType As AccessControlType)
        ' Create a new DirectoryInfo object.
        Dim dInfo As DirectoryInfo = New DirectoryInfo(FileName)

        ' Get a DirectorySecurity object that represents the 
        ' current security settings.
        Dim dSecurity As DirectorySecurity = dInfo.GetAccessControl()

        ' Add the FileSystemAccessRule to the security settings. 
        dSecurity.AddAccessRule(New FileSystemAccessRule(Account, Rights, ControlType))

        ' Set the new access settings.
        dInfo.SetAccessControl(dSecurity)
    End Sub
    ''' <summary>
    ''' Search order, first match wins: .dll under the program's folder, .dll under the runtime
    ''' folder, .exe under each of those, then .dll under each parent folder. If all of these fail,
    ''' the user is asked. Every search includes subfolders.
    ''' </summary>
    Public Shared Function FindFullPath(ByVal mainassemblypath As String, ByVal assemblytofind As String) As String
        Dim result As Boolean = False
        Dim assemblyfullpath As String = String.Empty

        Dim dllinfo As New DirectoryInfo(Path.GetDirectoryName(mainassemblypath))
        ' Path.GetFileName keeps only the last segment of the name, so "sub\foo" is searched as
        ' "foo.dll".
        Dim dllfiles As FileInfo() = dllinfo.GetFiles(Path.GetFileName(assemblytofind.ToLower() + ".dll"), SearchOption.AllDirectories)
        For Each file As FileInfo In dllfiles
            assemblyfullpath = file.FullName
            result = True

            Exit For
        Next

        If result = False Then
            dllinfo = New DirectoryInfo(FrameWorkPath)
            dllfiles = dllinfo.GetFiles(Path.GetFileName(assemblytofind.ToLower() + ".dll"), SearchOption.AllDirectories)
            For Each file As FileInfo In dllfiles
                assemblyfullpath = file.FullName
                result = True

                Exit For
            Next
        End If


        If result = False Then
            Dim exeinfo As New DirectoryInfo(Path.GetDirectoryName(mainassemblypath))
            Dim exefiles As FileInfo() = exeinfo.GetFiles(Path.GetFileName(assemblytofind.ToLower() + ".exe"), SearchOption.AllDirectories)
            For Each file As FileInfo In exefiles
                assemblyfullpath = file.FullName
                result = True

                Exit For
            Next
        End If

        If result = False Then
            Dim exeinfo As New DirectoryInfo(FrameWorkPath)
            Dim exefiles As FileInfo() = exeinfo.GetFiles(Path.GetFileName(assemblytofind.ToLower() + ".exe"), SearchOption.AllDirectories)
            For Each file As FileInfo In exefiles
                assemblyfullpath = file.FullName
                result = True

                Exit For
            Next
        End If

        ' Climbs one folder per pass and stops before the drive root, so the root itself is never
        ' searched. When the program already sits in the root, the loop does not run.
        If result = False Then
            Dim folder As String = Path.GetDirectoryName(mainassemblypath)
            ' Lowercased on both sides so that the root check ignores case.
            While Not folder.ToLower() = Directory.GetDirectoryRoot(Path.GetDirectoryName(mainassemblypath)).ToLower()
                Dim dllinfo1 As New DirectoryInfo(folder)
                Dim dllfiles1 As FileInfo() = dllinfo1.GetFiles(Path.GetFileName(assemblytofind.ToLower() + ".dll"), SearchOption.AllDirectories)
                For Each file As FileInfo In dllfiles1
                    assemblyfullpath = file.FullName
                    result = True

                    Exit For
                Next

                If result = True Then
                    Exit While
                End If

                folder = Directory.GetParent(folder).FullName
            End While
        End If

        ' An empty result means nothing was found and the user either chose 'no' or closed the
        ' dialog without picking a file.
        If assemblyfullpath.Trim.Length = 0 Then

            If MessageBox.Show(String.Format("The library {0} was not found. Click 'yes' to specify it yourself. " & Environment.NewLine & "Click 'no' to Omit this library", assemblytofind), "Library not found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim openfile As New OpenFileDialog()
                openfile.FileName = String.Format("{0}.dll", assemblytofind)
                openfile.Title = "Locate the library on your system"
                openfile.Filter = "Libraries (*.dll)|*.dll"
                If openfile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    assemblyfullpath = openfile.FileName
                End If
            End If
        End If
        Return assemblyfullpath

    End Function
    ''' <summary>
    ''' Level order: every top-level node comes first, then their children, and so on.
    ''' </summary>
    Public Shared Function FlattenBreadth(ByVal tree As TreeView) As List(Of TreeNode)
        Dim theTreeViewFlattened As New List(Of TreeNode)()
        Dim theTreeQueue As New Queue(Of TreeNode)()

        ' Start the queue with the top level nodes
        For Each aTreeNode As TreeNode In tree.Nodes
            theTreeQueue.Enqueue(aTreeNode)
        Next

        ' While the queue contains nodes, process them
        While theTreeQueue.Count > 0
            Dim aNode As TreeNode = theTreeQueue.Dequeue()
            If aNode IsNot Nothing Then
                theTreeViewFlattened.Add(aNode)

                If aNode.Nodes IsNot Nothing AndAlso aNode.Nodes.Count > 0 Then
                    For Each aChildNode As TreeNode In aNode.Nodes
                        theTreeQueue.Enqueue(aChildNode)
                    Next
                End If
            End If
        End While

        Return theTreeViewFlattened
    End Function

    ''' <summary>
    ''' Pre-order, but the stack reverses sibling order. For top-level nodes A and B, B and its
    ''' subtree come before A. With a single top-level node, that node is always first.
    ''' </summary>
    Public Shared Function FlattenDepth(ByVal tree As TreeView) As List(Of TreeNode)
        Dim theTreeViewFlattened As New List(Of TreeNode)()
        Dim theTreeStack As New Stack(Of TreeNode)()

        ' Start the stack with the top level nodes
        For Each aTreeNode As TreeNode In tree.Nodes
            theTreeStack.Push(aTreeNode)
        Next

        ' While the stack contains nodes, process them
        While theTreeStack.Count > 0
            Dim aNode As TreeNode = theTreeStack.Pop()
            If aNode IsNot Nothing Then
                theTreeViewFlattened.Add(aNode)

                If aNode.Nodes IsNot Nothing AndAlso aNode.Nodes.Count > 0 Then
                    For Each aChildNode As TreeNode In aNode.Nodes
                        theTreeStack.Push(aChildNode)
                    Next
                End If
            End If
        End While

        Return theTreeViewFlattened
    End Function
End Class
Public Class essfiles
    Sub New()

    End Sub
    Sub New(ByVal filename As String, ByVal filetype As TelvilioFileType)
        _filename = filename
        _filetype = filetype
    End Sub
    Private _filename As String
    Public Property FileName() As String
        Get
            Return _filename
        End Get
        Set(value As String)
            _filename = value
        End Set
    End Property
    ''' <summary>
    ''' FileType keeps its default enum value here.
    ''' </summary>
    Sub New(ByVal filename As String)
        Me.FileName = filename
    End Sub
    Private _filetype As TelvilioFileType
    Public Property FileType() As TelvilioFileType
        Get
            Return _filetype
        End Get
        Set(value As TelvilioFileType)
            _filetype = value
        End Set
    End Property
End Class
Public Class assemblymember
    Private _filename As String
    Public Property filename() As String
        Get
            Return _filename
        End Get
        Set(value As String)
            _filename = value
        End Set
    End Property
    Private _frameworkmember As Boolean
    Public Property frameworkmember() As Boolean
        Get
            Return _frameworkmember
        End Get
        Set(value As Boolean)
            _frameworkmember = value
        End Set
    End Property
    Private _publickeytoken As String
    Public Property PublicKeyToken() As String
        Get
            Return _publickeytoken
        End Get
        Set(value As String)
            _publickeytoken = value
        End Set
    End Property
    Private _assemblylocation As String
    Public Property AssemblyLocation() As String
        Get
            Return _assemblylocation
        End Get
        Set(value As String)
            _assemblylocation = value
        End Set
    End Property
    ''' <summary>
    ''' AssemblyLocation is left as Nothing here and in the other constructor.
    ''' </summary>
    Sub New()
        _filename = ""
        _frameworkmember = False
        _publickeytoken = ""
    End Sub
    Sub New(ByVal filename As String, ByVal frameworkmember As Boolean, ByVal publickeytoken As String)
        _frameworkmember = frameworkmember
        _filename = filename
        _publickeytoken = publickeytoken

    End Sub
End Class
