Partial Class SmartyHwData
    Implements ICloneable

#Region "Property"
#Region "Header"
    Friend Property InternalNumber As Byte
    Friend Property Type As Byte
    Friend Property Number As Byte
    ''' <summary>
    ''' Nothing here ties Length to Bytes.Length.
    ''' </summary>
    Friend Property Length As Integer
#End Region

#Region "Data"
    Friend Property Bytes As Byte()
    Friend Property Checksum32Bit As UInteger
#End Region
#End Region

    ''' <summary>
    ''' Clone gives a copy that owns its own Bytes array, so changing bytes in the copy leaves the
    ''' original untouched; the header fields and Checksum32Bit are value types, so MemberwiseClone
    ''' already copies them.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim copy As SmartyHwData = DirectCast(MemberwiseClone(), SmartyHwData)
        ' MemberwiseClone alone would leave both objects sharing one array; a Nothing Bytes stays
        ' Nothing in the copy.
        If Bytes IsNot Nothing Then copy.Bytes = DirectCast(Bytes.Clone(), Byte())
        Return copy
    End Function

End Class


Partial Class SmartyHwDataList
    Inherits List(Of SmartyHwData)
    Implements ICloneable

#Region "Property"
    ''' <summary>
    ''' A single byte for the whole list, separate from each block's 32-bit checksum.
    ''' </summary>
    Friend Property Checksum As Byte
    Public Property FromBinFile As Boolean
    Public Property BinFileName As String
#End Region

    ''' <summary>
    ''' Builds a new list and copies the three properties, so the copy holds its own blocks.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim copy As New SmartyHwDataList With {.Checksum = Checksum, .FromBinFile = FromBinFile, .BinFileName = BinFileName}
        ' Each block is cloned in order, so the copy keeps the same block order and shares no
        ' block objects with the original.
        For Each block As SmartyHwData In Me
            copy.Add(DirectCast(block.Clone(), SmartyHwData))
        Next
        Return copy
    End Function

End Class
