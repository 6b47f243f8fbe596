Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports System.ComponentModel
Imports System.ComponentModel.Design

Friend Class StringFromFilePath
    Inherits UITypeEditor

    ''' <summary>
    ''' Shared, so every property using this editor gets the same filter.
    ''' </summary>
    Public Shared Property FileFilter As String
End Class
