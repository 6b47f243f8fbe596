''' <summary>
''' Shows a configuration object in a property grid as a modal dialog and closes with OK only when
''' the configuration reports no out-of-range values. The caller sets the texts, scales and
''' Configuration before showing it. Load binds the grid, enables the default button and rescales
''' the form. The default button resets the configuration after the user confirms.
''' </summary>
Friend Class frmPropertiesManagement
    Friend Property OutOfRangeTitle As String
    Friend Property OutOfRangeMessage As String
    Friend Property SetDefaultEnable As Boolean
    Friend Property SetDefaultTitle As String
    Friend Property SetDefaultRequest As String
    Friend Property DesktopScale As PointF
    Friend Property ApplicationScale As PointF
    ''' <summary>
    ''' Typed as the abstract base, so any derived configuration class can be assigned.
    ''' </summary>
    Friend Property Configuration As PropertiesManagement

    Private Sub frmPropertiesManagement_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        PropertyGrid1.SelectedObject = Configuration
        btnDefault.Enabled = SetDefaultEnable
        If DesktopScale <> ApplicationScale Then
            ' Scales by the ratio per axis: desktop X 1.5 over application X 1.0 widens the form
            ' by 1.5.
            Me.Scale(New SizeF(DesktopScale.X / ApplicationScale.X, DesktopScale.Y / ApplicationScale.Y))
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' While OutOfRange is true the dialog stays open, so the user must correct the values or
        ' cancel.
        If Configuration.OutOfRange Then
            MessageBox.Show(OutOfRangeMessage, OutOfRangeTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDefault.Click
        If MessageBox.Show(SetDefaultRequest, SetDefaultTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Configuration.Initialize(True)
            ' Refresh makes the grid show the values that Initialize(True) reset.
            PropertyGrid1.Refresh()
        End If
    End Sub
End Class
