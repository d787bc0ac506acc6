Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Devuelve la instancia de ResourceManager almacenada en caché usada por esta clase.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("MailCenter.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Invalida la propiedad CurrentUICulture del subproceso actual para todas las
        '  búsquedas de recursos mediante esta clase de recursos fuertemente tipados.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property BuyNowGreenButton() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BuyNowGreenButton", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property PLUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PLUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Plus1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Plus1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property application_add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("application_add", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property application_view_list() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("application_view_list", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property application_view_xp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("application_view_xp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property arrow_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_left", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property arrow_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_right", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bin_closed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bin_closed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property blog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("blog", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property blueprint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("blueprint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property book_open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("book_open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bookmark_book() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bookmark_book", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property bookmark_book_open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bookmark_book_open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property citylogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("citylogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property connect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property cross_octagon_fram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cross_octagon_fram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property delivery() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("delivery", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property desktop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("desktop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property disconnect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("disconnect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property disk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("disk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property doc_convert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("doc_convert", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property doc_music() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("doc_music", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property doc_pdf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("doc_pdf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property doc_text_image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("doc_text_image", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property door() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("door", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property door_in() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("door_in", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property drive_disk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("drive_disk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property email() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("email", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property email_open_image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("email_open_image", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Icon.
        '</summary>
        Friend ReadOnly Property favicon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("favicon", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property folder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property folder_classic_add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_classic_add", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property folder_classic_opened() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_classic_opened", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property folder_classic_opened_stuffed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_classic_opened_stuffed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property funnel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("funnel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property group() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property hammer_screwdriver() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hammer_screwdriver", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property layout_join() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_join", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property layout_join_vertical() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_join_vertical", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property layout_select_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_select_left", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property layout_split() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_split", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property link_break() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("link_break", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Icon.
        '</summary>
        Friend ReadOnly Property lion32() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("lion32", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property mailcenterbox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mailcenterbox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_2_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_2_copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_white_delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_white_edit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_edit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_white_excel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_excel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_white_find() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_find", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_white_picture() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_picture", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_white_text() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_text", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_white_word() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_word", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_white_world() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_world", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property page_white_zip() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_zip", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property palette() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("palette", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property picture() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("picture", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property preview() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("preview", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property selection() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("selection", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property selection_select() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("selection_select", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property style() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("style", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property trash_C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trash_C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property trash_N() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trash_N", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property white_blue_fade_background753x600() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("white_blue_fade_background753x600", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property writenew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("writenew", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    End Module
End Namespace
