Imports System.Runtime.InteropServices


''' <summary>
''' Callers of ZeroMemory must pass a pinned address and its exact byte length.
''' </summary>
Friend Class DES

    'Convert a string to utf8 bytes used for transformation
    Dim utf8 As New System.Text.UTF8Encoding()

    'the function to zero memory space when deallocated
    Friend Declare Sub ZeroMemory Lib "kernel32" Alias "RtlZeroMemory" _
    (ByVal addr As IntPtr, ByVal size As Int32)

End Class
