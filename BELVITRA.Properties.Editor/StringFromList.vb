' Supplies a converter whose standard values are the strings in the shared StringList, and only
' those may be chosen, so that list must be filled before the values are requested.
Imports System.ComponentModel
Imports System.ComponentModel.Design

Friend Class StringFromList
    Inherits StringConverter

    ' Sets the list of lines that will appear in the drop-down list.
    Public Shared Property StringList As List(Of String)

    Public Overrides Function GetStandardValuesSupported(ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Returning True marks the values as exclusive, so no free text is accepted.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As StandardValuesCollection
        ' StringList is shared by every instance, so all properties using this converter offer the
        ' same values.
        Return New StandardValuesCollection(StringList)
    End Function

End Class
