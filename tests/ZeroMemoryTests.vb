''' <summary>
''' Pins an eight-byte buffer and has DES.ZeroMemory and then TDES.ZeroMemory clear four bytes from
''' offset 2. Each test expects only the middle four bytes zeroed and the two bytes on either side
''' unchanged.
''' </summary>
Public Class ZeroMemoryTests

    Private Shared Sub AssertClearsExactlySizeBytes(ByVal zeroMemory As Action(Of IntPtr, Integer))
        Dim buffer As Byte() = {1, 2, 3, 4, 5, 6, 7, 8}
        Dim handle As GCHandle = GCHandle.Alloc(buffer, GCHandleType.Pinned)
        Try
            zeroMemory(handle.AddrOfPinnedObject() + 2, 4)
        Finally
            handle.Free()
        End Try
        Assert.Equal(New Byte() {1, 2, 0, 0, 0, 0, 7, 8}, buffer)
    End Sub

    <Fact>
    Public Sub DesZeroMemoryClearsExactlySizeBytes()
        AssertClearsExactlySizeBytes(AddressOf DES.ZeroMemory)
    End Sub

    <Fact>
    Public Sub TdesZeroMemoryClearsExactlySizeBytes()
        AssertClearsExactlySizeBytes(AddressOf TDES.ZeroMemory)
    End Sub

End Class
