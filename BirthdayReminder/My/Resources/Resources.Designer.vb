Option Strict On
Option Explicit On


Namespace My.Resources

    '<summary>
    '  A strongly-typed resource class, for looking up the images and the icon of Resources.resx.
    '</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Birthday_Reminder.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property about() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("about", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cal() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cal", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property configuration() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("configuration", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eventbg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eventbg", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property excelImport() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("excelImport", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property excelTemplate() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("excelTemplate", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exitImage() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exitImage", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exportOnline() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exportOnline", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property globe() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("globe", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property greetingManager() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("greetingManager", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property importOnline() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("importOnline", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property internet() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("internet", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ok() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ok", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property purchase() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("purchase", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property purchaseTask() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("purchaseTask", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property searchMenu() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("searchMenu", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property seperator() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("seperator", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property taskList1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("taskList1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property unlock() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("unlock", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property unregistered() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("unregistered", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yahoo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yahoo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("icon", resourceCulture), Global.System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
