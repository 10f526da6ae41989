Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  一個強型別資源類別，用以尋找當地語系化的字串等。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  傳回這個類別使用的快取的 ResourceManager 執行個體。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PXFAdjLoader.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  覆寫目前執行緒的 CurrentUICulture 屬性，對象是所有
        '''  使用這個強型別資源類別的資源查閱。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property Adjustment() As String
            Get
                Return ResourceManager.GetString("Adjustment", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ComboboxGroup() As String
            Get
                Return ResourceManager.GetString("ComboboxGroup", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的資源。
        '''</summary>
        Friend ReadOnly Property comm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("comm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Data() As String
            Get
                Return ResourceManager.GetString("Data", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Di() As String
            Get
                Return ResourceManager.GetString("Di", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的資源。
        '''</summary>
        Friend ReadOnly Property DownLoad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DownLoad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DoXML() As String
            Get
                Return ResourceManager.GetString("DoXML", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的資源。
        '''</summary>
        Friend ReadOnly Property Elist() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Elist", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Friend ReadOnly Property Group() As String
            Get
                Return ResourceManager.GetString("Group", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的資源。
        '''</summary>
        Friend ReadOnly Property Icon1() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon1", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Friend ReadOnly Property init() As String
            Get
                Return ResourceManager.GetString("init", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Itemes() As String
            Get
                Return ResourceManager.GetString("Itemes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的資源。
        '''</summary>
        Friend ReadOnly Property Mask() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Mask", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Messages() As String
            Get
                Return ResourceManager.GetString("Messages", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的資源。
        '''</summary>
        Friend ReadOnly Property Multi() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Multi", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Friend ReadOnly Property ParameterData() As String
            Get
                Return ResourceManager.GetString("ParameterData", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的資源。
        '''</summary>
        Friend ReadOnly Property PXFLoader() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("PXFLoader", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的資源。
        '''</summary>
        Friend ReadOnly Property PXFLoader2() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("PXFLoader2", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Friend ReadOnly Property PXG() As String
            Get
                Return ResourceManager.GetString("PXG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PXR() As String
            Get
                Return ResourceManager.GetString("PXR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的資源。
        '''</summary>
        Friend ReadOnly Property Report() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Report", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Friend ReadOnly Property Spac() As String
            Get
                Return ResourceManager.GetString("Spac", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的資源。
        '''</summary>
        Friend ReadOnly Property StateOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StateOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的資源。
        '''</summary>
        Friend ReadOnly Property StateOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StateOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Test() As String
            Get
                Return ResourceManager.GetString("Test", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的資源。
        '''</summary>
        Friend ReadOnly Property Ulist() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Ulist", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的資源。
        '''</summary>
        Friend ReadOnly Property UpLoad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UpLoad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Bitmap) 的資源。
        '''</summary>
        Friend ReadOnly Property W1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("W1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
