''' <summary>
''' Stores one model name, one byte data type and seven version or identifier strings with no logic
''' of its own; the Serializable attribute lets .NET serializers persist or copy whole instances.
''' </summary>
<Serializable()>
Class SmartyHWInfo
#Region "Property"
    Friend Property Model As String
    Friend Property DataType As Byte
    Friend Property VersionData As String
    Friend Property VersionExe As String
    Friend Property VersionECMOrig As String
    Friend Property VersionECMComp As String
    Friend Property VINECM As String
    Friend Property VersionUDC As String
    Friend Property VINUDC As String
#End Region

End Class
