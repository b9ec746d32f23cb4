Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ITManager.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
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
        
        Friend ReadOnly Property _access() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_access", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _Add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_Add", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _archive() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_archive", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _auslastung1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_auslastung1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_back", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _before() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_before", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _bulletlist1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_bulletlist1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _cenral() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_cenral", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_close", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _color() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_color", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _contact() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_contact", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _db1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_db1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _del1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_del1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _docs() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_docs", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _docu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_docu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _download() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_download", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _excel16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_excel16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _file() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_file", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _find1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_find1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _first() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_first", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _folder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_folder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _get() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_get", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _hardware() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_hardware", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _heute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_heute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _home() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_home", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _icnext() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_icnext", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _last() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_last", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _left1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_left1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _lieferant() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_lieferant", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _lock1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_lock1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _mail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_mail", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _netsend() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_netsend", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _next() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_next", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _paste16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_paste16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _pdf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_pdf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _preview() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_preview", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _printer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_printer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _project() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_project", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _properties() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_properties", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _remote1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_remote1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _right1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_right1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _software() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_software", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _sun() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_sun", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _task() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_task", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _up1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_up1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _vendor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_vendor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property db() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("db", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property sqldef() As String
            Get
                Return ResourceManager.GetString("sqldef", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
