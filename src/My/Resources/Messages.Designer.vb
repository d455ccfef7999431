Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Class Messages

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TELVILIO.Messages", GetType(Messages).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property AssembliesMerged() As String
            Get
                Return ResourceManager.GetString("AssembliesMerged", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Done() As String
            Get
                Return ResourceManager.GetString("Done", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_CantMerge() As String
            Get
                Return ResourceManager.GetString("Error_CantMerge", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_KeyFileNotExists() As String
            Get
                Return ResourceManager.GetString("Error_KeyFileNotExists", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_MergeException() As String
            Get
                Return ResourceManager.GetString("Error_MergeException", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_NoOutputPath() As String
            Get
                Return ResourceManager.GetString("Error_NoOutputPath", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_OutputConflict() As String
            Get
                Return ResourceManager.GetString("Error_OutputConflict", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_OutputPathInUse() As String
            Get
                Return ResourceManager.GetString("Error_OutputPathInUse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorTerm() As String
            Get
                Return ResourceManager.GetString("ErrorTerm", resourceCulture)
            End Get
        End Property
    End Class

End Namespace
