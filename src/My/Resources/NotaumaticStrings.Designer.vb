Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  Une classe de ressource fortement typée destinée, entre autres, à la consultation des chaînes localisées.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class NotaumaticStrings
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Retourne l'instance ResourceManager mise en cache utilisée par cette classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Notaumatic.NotaumaticStrings", GetType(NotaumaticStrings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Remplace la propriété CurrentUICulture du thread actuel pour toutes
        '''  les recherches de ressources à l'aide de cette classe de ressource fortement typée.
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
        
        Friend Shared ReadOnly Property StrDeviceError1() As String
            Get
                Return ResourceManager.GetString("StrDeviceError1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrDeviceError2() As String
            Get
                Return ResourceManager.GetString("StrDeviceError2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrError() As String
            Get
                Return ResourceManager.GetString("StrError", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrFile() As String
            Get
                Return ResourceManager.GetString("StrFile", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrFormater1() As String
            Get
                Return ResourceManager.GetString("StrFormater1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrFormater2() As String
            Get
                Return ResourceManager.GetString("StrFormater2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrFormater3() As String
            Get
                Return ResourceManager.GetString("StrFormater3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrFormater4() As String
            Get
                Return ResourceManager.GetString("StrFormater4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrFormater5() As String
            Get
                Return ResourceManager.GetString("StrFormater5", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrGenerer1() As String
            Get
                Return ResourceManager.GetString("StrGenerer1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrGenerer2() As String
            Get
                Return ResourceManager.GetString("StrGenerer2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrGenerer3() As String
            Get
                Return ResourceManager.GetString("StrGenerer3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrGenerer4() As String
            Get
                Return ResourceManager.GetString("StrGenerer4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrGenerer5() As String
            Get
                Return ResourceManager.GetString("StrGenerer5", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrGenerer6() As String
            Get
                Return ResourceManager.GetString("StrGenerer6", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StrLister() As String
            Get
                Return ResourceManager.GetString("StrLister", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
