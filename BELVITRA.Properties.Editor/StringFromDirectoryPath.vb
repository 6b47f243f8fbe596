Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports System.ComponentModel
Imports System.ComponentModel.Design


''' <summary>
''' Design-time editor for a string property, attached to the property through an Editor
''' attribute.
''' </summary>
Friend Class StringFromDirectoryPath
    Inherits UITypeEditor

    ''' <summary>
    ''' Modal style makes the property grid show an ellipsis button that opens the folder dialog in
    ''' EditValue.
    ''' </summary>
    Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
        Return UITypeEditorEditStyle.Modal
    End Function

    Public Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
        Using dialog As New Windows.Forms.FolderBrowserDialog With {.SelectedPath = CStr(value)}
            ' Only an OK result returns the chosen folder, and the Using block still disposes the
            ' dialog on this early Return.
            If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then Return dialog.SelectedPath
        End Using
        ' Cancelling or closing the dialog hands back the original value, so the property stays
        ' unchanged.
        Return value
    End Function
End Class
