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


End Class
