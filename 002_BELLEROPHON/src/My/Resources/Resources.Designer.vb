Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BELLEROPHON.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Public ReadOnly Property _338_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("338-2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property calculator_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calculator_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CreateCRMData() As String
            Get
                Return ResourceManager.GetString("CreateCRMData", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property CreateCRMTables() As String
            Get
                Return ResourceManager.GetString("CreateCRMTables", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property CreateDB() As String
            Get
                Return ResourceManager.GetString("CreateDB", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property CreateDefaultData() As String
            Get
                Return ResourceManager.GetString("CreateDefaultData", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property CreateHelpdeskData() As String
            Get
                Return ResourceManager.GetString("CreateHelpdeskData", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property CreateHelpdeskTables() As String
            Get
                Return ResourceManager.GetString("CreateHelpdeskTables", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property CreateSystemData() As String
            Get
                Return ResourceManager.GetString("CreateSystemData", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property CreateSystemTables() As String
            Get
                Return ResourceManager.GetString("CreateSystemTables", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property CreateTables() As String
            Get
                Return ResourceManager.GetString("CreateTables", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property GreenTick16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GreenTick16x16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property window_add_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_add_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property window_cancel_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_cancel_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property window_delete_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_delete_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property window_level_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_level_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property window_search_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_search_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property window_zoom_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_zoom_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property windows_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("windows_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property windows_back_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("windows_back_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property windows_search_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("windows_search_48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property windows_write_481() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("windows_write_481", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Wood() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wood", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property WoodGrainAcross() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WoodGrainAcross", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property WoodGrainUpDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WoodGrainUpDown", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
