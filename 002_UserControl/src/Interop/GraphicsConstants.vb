' Shared read-only defaults: 96 DPI on both axes and an RGB 255,255,102 focus back color.
Namespace Interop
Module GraphicsConstants
    Public ReadOnly GC_DefDpiX As Single = 96.0F
    Public ReadOnly GC_DefDpiY As Single = 96.0F
    Public ReadOnly GC_BackColorFucus As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 102)
End Module
End Namespace
