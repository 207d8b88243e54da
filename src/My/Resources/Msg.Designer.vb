Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class Msg
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Tansaku.Msg", GetType(Msg).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property Err0001() As String
            Get
                Return ResourceManager.GetString("Err0001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Err0002() As String
            Get
                Return ResourceManager.GetString("Err0002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Err9999() As String
            Get
                Return ResourceManager.GetString("Err9999", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property log0001() As String
            Get
                Return ResourceManager.GetString("log0001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property log0002() As String
            Get
                Return ResourceManager.GetString("log0002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property log0003() As String
            Get
                Return ResourceManager.GetString("log0003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property log0004() As String
            Get
                Return ResourceManager.GetString("log0004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property log0005() As String
            Get
                Return ResourceManager.GetString("log0005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Msg0001() As String
            Get
                Return ResourceManager.GetString("Msg0001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Msg0002() As String
            Get
                Return ResourceManager.GetString("Msg0002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Msg0003() As String
            Get
                Return ResourceManager.GetString("Msg0003", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
