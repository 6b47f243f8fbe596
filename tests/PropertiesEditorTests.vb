''' <summary>
''' Checks the property editors on their own, passing Nothing as the context. The list converter
''' must offer exactly the shared StringList entries as the only allowed values, and both path
''' editors must open as modal dialogs.
''' </summary>
Public Class PropertiesEditorTests

    <Fact>
    Public Sub StringFromListOffersExactlyItsLinesAsExclusiveValues()
        StringFromList.StringList = New List(Of String) From {"alpha", "beta", "gamma"}
        Dim converter As New StringFromList()

        Assert.True(converter.GetStandardValuesSupported(Nothing))
        Assert.True(converter.GetStandardValuesExclusive(Nothing))
        Assert.Equal(New Object() {"alpha", "beta", "gamma"}, converter.GetStandardValues(Nothing).Cast(Of Object)())
    End Sub

    <Fact>
    Public Sub PathEditorsAreModal()
        Assert.Equal(UITypeEditorEditStyle.Modal, New StringFromFilePath().GetEditStyle(Nothing))
        Assert.Equal(UITypeEditorEditStyle.Modal, New StringFromDirectoryPath().GetEditStyle(Nothing))
    End Sub

End Class
