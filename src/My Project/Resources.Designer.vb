Namespace My.Resources

    'This module holds the strongly-typed resources of My Project\Resources.resx.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Print_Title() As String
            Get
                Return ResourceManager.GetString("Print_Title")
            End Get
        End Property

        Friend ReadOnly Property Print_Filter_text() As String
            Get
                Return ResourceManager.GetString("Print_Filter_text")
            End Get
        End Property

        Friend ReadOnly Property Print_Filter_csv() As String
            Get
                Return ResourceManager.GetString("Print_Filter_csv")
            End Get
        End Property

        Friend ReadOnly Property Print_Filter_html() As String
            Get
                Return ResourceManager.GetString("Print_Filter_html")
            End Get
        End Property

        Friend ReadOnly Property Print_Filter_all() As String
            Get
                Return ResourceManager.GetString("Print_Filter_all")
            End Get
        End Property

        Friend ReadOnly Property fileupload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fileupload"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property filedownload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("filedownload"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rarrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rarrow"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property attrib() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("attrib"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clear() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clear"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clearsel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clearsel"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property copy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("copy"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property copyall() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("copyall"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property image() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("image"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property preview() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("preview"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property copyclip() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("copyclip"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pastefile() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pastefile"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paste() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("paste"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property removesel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("removesel"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property selectall() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("selectall"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property invertsel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("invertsel"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cog() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cog"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property soptions() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("soptions"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property poptions() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("poptions"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property simulate() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("simulate"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property undo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("undo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rename() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rename"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property urename() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("urename"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sort() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sort"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dsort() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dsort"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property about() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("about"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
