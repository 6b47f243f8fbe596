''' <summary>
''' The caller's own configuration: the dialog shows its public properties in the grid.
''' </summary>
<Serializable()>
Friend Class ExampleConfiguration
    Inherits PropertiesManagement

    ''' <summary>
    ''' Inclusive bounds for Retries. Program quotes these two constants in the dialog's
    ''' out-of-range message, so the text stays in step if they change.
    ''' </summary>
    Friend Const MinimumRetries As Integer = 1
    Friend Const MaximumRetries As Integer = 10

    Private _Retries As Integer

    <Editor(GetType(StringFromFilePath), GetType(UITypeEditor))>
    Public Property LogFile As String

    <Editor(GetType(StringFromDirectoryPath), GetType(UITypeEditor))>
    Public Property DataFolder As String

    <TypeConverter(GetType(StringFromList))>
    Public Property Language As String

    Public Property Retries As Integer
        Get
            Return _Retries
        End Get
        Set(ByVal value As Integer)
            _Retries = value
            ' Recomputed on every assignment, so OutOfRange follows the latest value: 0 or 11 sets
            ' it True, and 3 clears it.
            OutOfRange = value < MinimumRetries OrElse value > MaximumRetries
        End Set
    End Property

    Friend Overrides Sub Initialize(ByVal InAnyCase As Boolean)
        ' With False nothing is assigned and the current values stay.
        If InAnyCase Then
            LogFile = IO.Path.Combine(IO.Path.GetTempPath(), "example.log")
            DataFolder = IO.Path.GetTempPath()
            Language = "English"
            Retries = 3
        End If
    End Sub
End Class
