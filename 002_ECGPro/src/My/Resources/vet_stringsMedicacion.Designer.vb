Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class vet_stringsMedicacion
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ECGPro.vet_stringsMedicacion", GetType(vet_stringsMedicacion).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property _1() As String
            Get
                Return ResourceManager.GetString("_1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _2() As String
            Get
                Return ResourceManager.GetString("_2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _3() As String
            Get
                Return ResourceManager.GetString("_3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _4() As String
            Get
                Return ResourceManager.GetString("_4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _5() As String
            Get
                Return ResourceManager.GetString("_5", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _6() As String
            Get
                Return ResourceManager.GetString("_6", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _7() As String
            Get
                Return ResourceManager.GetString("_7", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _8() As String
            Get
                Return ResourceManager.GetString("_8", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _9() As String
            Get
                Return ResourceManager.GetString("_9", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
