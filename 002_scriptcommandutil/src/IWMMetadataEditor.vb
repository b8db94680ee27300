Imports System.Runtime.InteropServices

''' <summary>
''' The Windows Media Format SDK's metadata editor, as WMCreateEditor hands it out. It lives in Windows'
''' WMVCore.dll, so it can be had on Windows only.
''' </summary>
<ComImport(), Guid("96406BD9-2B2B-11D3-B36B-00C04F6108FF"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Friend Interface IWMMetadataEditor
    Sub Open(<MarshalAs(UnmanagedType.LPWStr)> ByVal pwszFilename As String)
    Sub Close()
    Sub Flush()
End Interface
