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
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DrataVio.Resources", GetType(Resources).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property _1416() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1416", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _1416_IJ01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1416_IJ01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _1416_IJ02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1416_IJ02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _1618() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1618", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _1618_IJ01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1618_IJ01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _1618_IJ02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1618_IJ02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _1820() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1820", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _1820_IJ01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1820_IJ01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _1820_IJ02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1820_IJ02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _2021() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2021", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _2021_IJ01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2021_IJ01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _2021_IJ02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2021_IJ02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AM", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AM_IJ01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AM_IJ01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property AM_IJ02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AM_IJ02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameChakuInkJetPrint_v2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameChakuInkJetPrint_v2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameChakuLaserPrint_v2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameChakuLaserPrint_v2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameChakuLaserPrint_v3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameChakuLaserPrint_v3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameChakuReitoInkJetPrint_v2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameChakuReitoInkJetPrint_v2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameChakuReizoInkJetPrint_v2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameChakuReizoInkJetPrint_v2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectInkJetPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectInkJetPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectInkJetPrint_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectInkJetPrint_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectLaserPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectLaserPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectLaserPrint_v2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectLaserPrint_v2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectLaserPrint_v2_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectLaserPrint_v2_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectLaserPrint_v3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectLaserPrint_v3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectLaserPrint_v3_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectLaserPrint_v3_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectReitoInkJetPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectReitoInkJetPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectReitoInkJetPrint_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectReitoInkJetPrint_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectReizoInkJetPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectReizoInkJetPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameCollectReizoInkJetPrint_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameCollectReizoInkJetPrint_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameHatsuInkJetPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameHatsuInkJetPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameHatsuLaserPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameHatsuLaserPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameHatsuLaserPrint_v3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameHatsuLaserPrint_v3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameHatsuReitoInkJetPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameHatsuReitoInkJetPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameHatsuReizoInkJetPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameHatsuReizoInkJetPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameIrainushiHikaeInkJet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameIrainushiHikaeInkJet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameIrainushiHikaeLaser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameIrainushiHikaeLaser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameShukkaMotoInfoRightInkJet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameShukkaMotoInfoRightInkJet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameShukkaMotoInfoRightLaser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameShukkaMotoInfoRightLaser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameTimeInkjetPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameTimeInkjetPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameTimeLaserPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameTimeLaserPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameTodokesakiHikaeInkJet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameTodokesakiHikaeInkJet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FrameTodokesakiHikaeLaser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FrameTodokesakiHikaeLaser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FreeAreaCollectLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FreeAreaCollectLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property FreeAreaHatsubaraiLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FreeAreaHatsubaraiLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property inkjet_correct() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("inkjet_correct", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property inkjet_correct_v2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("inkjet_correct_v2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property inkjet_default() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("inkjet_default", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property inkjet_reito() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("inkjet_reito", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property inkjet_reizo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("inkjet_reizo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property KoguchiwakuChofuLaser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KoguchiwakuChofuLaser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property KoguchiwakuHaitatsuLaser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KoguchiwakuHaitatsuLaser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property koguti() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("koguti", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property koguti_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("koguti_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property laser_collect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("laser_collect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property laser_collect_v2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("laser_collect_v2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reito_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reito_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reito_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reito_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reizo_big() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reizo_big", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reizo_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reizo_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Time0010() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Time0010", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Time0010Niatsukai() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Time0010Niatsukai", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Time0017() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Time0017", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Time0017Niatsukai() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Time0017Niatsukai", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
