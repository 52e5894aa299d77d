Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GARDALOR.FA367.Application.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property accept16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("accept16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Accept_161() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Accept_161"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Actions_chronometer_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Actions_chronometer_icon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Add_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Add_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Anwalt() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Anwalt"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Article_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Article_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property autofittocontent_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("autofittocontent_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property block_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("block_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property block_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("block_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property c1_image() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("c1_image"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calculatesheet_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calculatesheet_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calculator() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calculator"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calendar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calendar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calendar_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calendar_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cancel_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Clear_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Clear_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close_click() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close_click"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Copy_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Copy_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Currency_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Currency_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property defaultprinter_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("defaultprinter_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dele1_image() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dele1_image"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete_16x161() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete_16x161"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete_32x321() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete_32x321"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document16_image() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document16_image"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property envelope() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("envelope"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property excel_image() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("excel_image"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Export_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Export_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fill_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fill_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property floppyDisc() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("floppyDisc"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FolderAccept24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FolderAccept24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FolderDelete24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FolderDelete24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property globe1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("globe1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property globe2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("globe2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property groupfieldcollection_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("groupfieldcollection_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Haekchen24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Haekchen24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property id() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("id"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LoadFrom_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LoadFrom_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property loadpagesetup_16x161() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("loadpagesetup_16x161"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo367() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo367"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property magnifyingGlass() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("magnifyingGlass"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OK() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OK"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Open2_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Open2_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property order32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("order32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plus_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plus_32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remove_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("remove_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property removegroupfooter_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("removegroupfooter_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rot24x24Klein() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rot24x24Klein"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saveandnew_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("saveandnew_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shapeimage_1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shapeimage_1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shield_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shield_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tableofcontent_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tableofcontent_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property today_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("today_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VideoContent_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VideoContent_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Word_48x48x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Word_48x48x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property word_image() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("word_image"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
