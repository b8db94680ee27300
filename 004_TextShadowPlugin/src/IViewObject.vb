Imports System.Runtime.InteropServices

''' <summary>
''' The ole32 COM interface through which the preview capture draws the WebBrowser's document into a
''' bitmap. Only Windows' browser control provides it; under Mono the cast gives Nothing.
''' </summary>
<ComImport(), Guid("0000010d-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
Public Interface IViewObject
    <PreserveSig()>
    Function Draw(ByVal dwDrawAspect As UInteger, ByVal lindex As Integer, ByVal pvAspect As IntPtr, ByVal ptd As IntPtr, ByVal hdcTargetDev As IntPtr, ByVal hdcDraw As IntPtr,
                  <[In]()> ByRef lprcBounds As Rectangle, <[In]()> ByRef lprcWBounds As Rectangle, ByVal pfnContinue As IntPtr, ByVal dwContinue As Integer) As Integer
End Interface
