Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports System.ComponentModel
Imports System.ComponentModel.Design

''' <summary>
''' Edits a string property as a file path by letting the user pick a file in an open-file dialog
''' limited by FileFilter.
''' </summary>
Friend Class StringFromFilePath
    Inherits UITypeEditor

    ''' <summary>
    ''' Shared, so every property using this editor gets the same filter.
    ''' </summary>
    Public Shared Property FileFilter As String

    Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
        Return UITypeEditorEditStyle.Modal
    End Function

    Public Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
        ' FileFilter is read each time the dialog opens, so changing it affects later edits of
        ' every property using this editor.
        Using dialog As New Windows.Forms.OpenFileDialog With {.Filter = FileFilter, .FileName = CStr(value)}
            If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then Return dialog.FileName
        End Using
        ' Any result other than OK returns the original value, leaving the property unchanged.
        Return value
    End Function
End Class
