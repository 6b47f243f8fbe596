''' <summary>
''' Checks that Clone is deep. A list clone must copy Checksum, FromBinFile and BinFileName, and
''' hold the same number of blocks. Each copied block and its Bytes array must be a new object with
''' equal content. Changing a byte, a Number or the count on the copy must leave the original
''' untouched. A block with no Bytes must clone to a block with no Bytes that keeps its Type.
''' </summary>
Public Class SmartyHwDataTests

    <Fact>
    Public Sub ListCloneCopiesItsPropertiesAndSharesNoBlockNorArray()
        Dim original As New SmartyHwDataList With {.Checksum = 7, .FromBinFile = True, .BinFileName = "map.bin"}
        original.Add(New SmartyHwData With {.Number = 1, .Length = 3, .Bytes = New Byte() {1, 2, 3}})
        original.Add(New SmartyHwData With {.Number = 2, .Length = 2, .Bytes = New Byte() {4, 5}})

        Dim copy As SmartyHwDataList = DirectCast(original.Clone(), SmartyHwDataList)

        Assert.Equal(CByte(7), copy.Checksum)
        Assert.True(copy.FromBinFile)
        Assert.Equal("map.bin", copy.BinFileName)
        Assert.Equal(2, copy.Count)
        For i As Integer = 0 To original.Count - 1
            Assert.NotSame(original(i), copy(i))
            Assert.NotSame(original(i).Bytes, copy(i).Bytes)
            Assert.Equal(original(i).Bytes, copy(i).Bytes)
            Assert.Equal(original(i).Number, copy(i).Number)
        Next

        copy(0).Bytes(0) = 99
        copy(1).Number = 42
        copy.Add(New SmartyHwData())
        Assert.Equal(CByte(1), original(0).Bytes(0))
        Assert.Equal(CByte(2), original(1).Number)
        Assert.Equal(2, original.Count)
    End Sub

    <Fact>
    Public Sub BlockCloneWithoutBytesStaysWithoutBytes()
        Dim copy As SmartyHwData = DirectCast(New SmartyHwData With {.Type = 5}.Clone(), SmartyHwData)
        Assert.Null(copy.Bytes)
        Assert.Equal(CByte(5), copy.Type)
    End Sub

End Class
