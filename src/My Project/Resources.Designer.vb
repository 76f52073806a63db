Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Personal_Renamer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Apply() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Apply"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bad_mark() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Bad_mark"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Close() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Close"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Good_mark() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Good_mark"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property No() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("No"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pause() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pause"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Play() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Play"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Question() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Question"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Right() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Right"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Save"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Undo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Undo"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Erase() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Erase"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Error() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Error"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clock_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clock_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_explorer_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_explorer_icon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tabs_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tabs_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Mainicon() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Mainicon"), Global.System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
