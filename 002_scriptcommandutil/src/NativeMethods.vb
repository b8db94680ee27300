' Declares the native WMVCore.dll function that creates a metadata editor, handing the interface
' back through a ByRef out parameter.
Imports System.Runtime.InteropServices

Friend NotInheritable Class NativeMethods
    <DllImport("WMVCore.dll", CharSet:=CharSet.Unicode, CallingConvention:=CallingConvention.StdCall, ExactSpelling:=True, SetLastError:=True)> _
    Friend Shared Function WMCreateEditor(<Out(), MarshalAs(UnmanagedType.Interface)> ByRef ppMetadataEditor As IWMMetadataEditor) As UInteger
    End Function

    Private Sub New()
    End Sub
End Class
