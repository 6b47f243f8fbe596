' Gathers shared declarations: a result enum for reading a hardware data list, three string
' constants under one hardware name, and three StdCall functions imported from two native DLLs,
' each returning a raw pointer.
Imports System.Runtime.InteropServices
Imports belvitra.ORC104
Imports BELVITRA.SmartyHW.Utility

Friend Class Utility
    Friend Enum GetSmartyHwDataListResultEnum
        ''' <summary>
        ''' Undetermined is fixed at -1, so Success is 0 and each later member counts up by one.
        ''' </summary>
        Undetermined = -1
        Success
        AbsentData
        BadMapHeader
        InsufficientData
        WithoutChecksum
        BadChecksum
    End Enum

    Friend Const S2GSRDODGE_Hardware As String = "S2GSRDODGE"
    Friend Const S2GSRDODGE_Interpreter As String = "S2GDODGE"
    Friend Const S2GSRDODGE_Display As String = "STDodge"

    ''' <summary>
    ''' The IntPtr result is not converted here, so callers must marshal it themselves.
    ''' </summary>
    <DllImport("BELVITRA104.DLL", CallingConvention:=CallingConvention.StdCall, EntryPoint:="Espandi")>
    Public Shared Function Espandi(ByVal Stringa As String, ByVal Compressore As Integer) As IntPtr
    End Function

    <DllImport("BELVITRA111.DLL", CallingConvention:=CallingConvention.StdCall, EntryPoint:="Piccolo")>
    Public Shared Function Piccolo(ByVal Array() As Byte, ByVal Length As Integer) As IntPtr
    End Function

    <DllImport("BELVITRA111.DLL", CallingConvention:=CallingConvention.StdCall, EntryPoint:="Grande")>
    Public Shared Function Grande(ByVal Array() As Byte, ByVal Length As Integer) As IntPtr
    End Function
End Class
