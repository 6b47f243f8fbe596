''' <summary>
''' Exercises frmPropertiesManagement on a minimal configuration whose only declared property, Name,
''' starts as "chosen". NewDialog builds a fresh dialog with the Default button turned off.
''' ShowAndClick clicks a button as soon as the modal dialog appears, so ShowDialog returns its
''' result with no user involved. The tests check grid binding, scaling and the results of OK and
''' Cancel.
''' </summary>
<Serializable()>
Friend Class TestConfiguration
    Inherits PropertiesManagement

    Public Property Name As String

    Friend Overrides Sub Initialize(ByVal InAnyCase As Boolean)
        Name = "default"
    End Sub
End Class

Public Class PropertiesManagementDialogTests

    Private Shared Function NewDialog() As frmPropertiesManagement
        Dim configuration As New TestConfiguration With {.Name = "chosen"}
        Return New frmPropertiesManagement With {.Configuration = configuration, .SetDefaultEnable = False}
    End Function

    Private Shared Function ShowAndClick(ByVal dialog As frmPropertiesManagement, ByVal button As Button) As DialogResult
        ' The handler runs when the form first appears, inside the ShowDialog call below, so the
        ' click reaches a live modal dialog.
        AddHandler dialog.Shown, Sub() button.PerformClick()
        Return dialog.ShowDialog()
    End Function

    <Fact>
    Public Sub ShowsTheConfigurationAndDisablesDefault()
        Using dialog As frmPropertiesManagement = NewDialog()
            dialog.Show()
            Assert.Same(dialog.Configuration, dialog.PropertyGrid1.SelectedObject)
            Assert.Equal("chosen", dialog.PropertyGrid1.SelectedGridItem.Value)
            Assert.False(dialog.btnDefault.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ScalesByDesktopOverApplicationScale()
        Using dialog As frmPropertiesManagement = NewDialog()
            Dim size As Size = dialog.ClientSize
            ' The expected size is the ratio of desktop scale to application scale: a 300×200
            ' client area becomes 600×300.
            dialog.DesktopScale = New PointF(2, 1.5F)
            dialog.ApplicationScale = New PointF(1, 1)
            dialog.Show()
            Assert.Equal(New Size(size.Width * 2, CInt(size.Height * 1.5)), dialog.ClientSize)
        End Using
    End Sub

    <Fact>
    Public Sub OkInRangeClosesWithOk()
        Using dialog As frmPropertiesManagement = NewDialog()
            Assert.Equal(DialogResult.OK, ShowAndClick(dialog, dialog.OK_Button))
        End Using
    End Sub

    <Fact>
    Public Sub CancelClosesWithCancel()
        Using dialog As frmPropertiesManagement = NewDialog()
            Assert.Equal(DialogResult.Cancel, ShowAndClick(dialog, dialog.Cancel_Button))
        End Using
    End Sub

End Class
