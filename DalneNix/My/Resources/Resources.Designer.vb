Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DalneNix.Resources", GetType(Resources).Assembly)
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
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public ReadOnly Property Apply() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Apply", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Apply2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Apply2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property attach() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("attach", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property bNotePassLock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bNotePassLock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Bookmark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bookmark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Cencle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cencle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Close", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Config() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Config", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Delete2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property exits() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exits", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property export() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("export", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property File() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("File", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property font() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("font", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ImageAutoSize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImageAutoSize", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ImageFullSize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImageFullSize", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ImageNormalSize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ImageNormalSize", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property info() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("info", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property inport() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("inport", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Key() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Key", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LeftDock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LeftDock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Macro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Macro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Man() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Man", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property NoteICon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoteICon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Notes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Notes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Options() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Options", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property PageSetup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PageSetup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property penBK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("penBK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("plus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ReView() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ReView", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property rs_Config_n1() As String
            Get
                Return ResourceManager.GetString("rs_Config_n1", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property rss() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rss", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sAllSelect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sAllSelect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sBook() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sBook", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sBottomMost() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sBottomMost", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sBullet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sBullet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sCalendar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sCalendar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sCalendar2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sCalendar2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sCencle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sCencle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sChat() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sChat", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sClose() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sClose", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sConfig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sConfig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sCopy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sCopy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sCut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sCut", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sDel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sDel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sDocumentAdd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sDocumentAdd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sEdit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sEdit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sErase() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sErase", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property settings3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("settings3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sExit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sExit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sFind() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sFind", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sImage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sImage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sIndent() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sIndent", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sInfo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sInfo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sInfo1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sInfo1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sLockIn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sLockIn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sLockOut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sLockOut", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sMacro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sMacro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sManagement() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sManagement", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sMap() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sMap", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sMove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sMove", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sNew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sNew", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sNoteBook() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sNoteBook", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sNoteClose() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sNoteClose", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sNoteEdit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sNoteEdit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sNotePassLock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sNotePassLock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sOK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sOK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sp1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sp1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sp2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sp2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sPaint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPaint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sPaint1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPaint1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sPassLock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPassLock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sPassUnLock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPassUnLock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sPaste() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPaste", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sPhoto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPhoto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sRedo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sRedo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sRefresh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sRefresh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sRepage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sRepage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sSave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sSave", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sSchedule() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sSchedule", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sSearch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sSize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sSize", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sSort() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sSort", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sStar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sStar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Star() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Star", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sTextBackColor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sTextBackColor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sTextCenter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sTextCenter", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sTextLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sTextLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sTextRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sTextRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sTextSort() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sTextSort", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sTextSorts() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sTextSorts", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sTopMost() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sTopMost", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sUndo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sUndo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sUnMost() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sUnMost", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sUnMove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sUnMove", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sUnSize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sUnSize", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sUpDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sUpDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sView() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sView", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sWeather() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sWeather", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sYouTube() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sYouTube", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sZoomIn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sZoomIn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property sZoomOut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sZoomOut", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property text() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("text", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property UpdateSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UpdateSearch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property upload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("upload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property User() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("User", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
