''' <summary>
''' Drives the programs' forms as a user would: their private controls, handlers and functions are
''' reached by reflection, and each modal dialog that opens is answered.
''' </summary>
Public Module FormDriver

    Private Const ALL_INSTANCE As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' The ini file that AwIni uses beside the running program (here the test runner).
    ''' </summary>
    Public ReadOnly IniFile As String = Path.ChangeExtension(Application.ExecutablePath, ".ini")

    ''' <summary>
    ''' Shows a new main window of the given type with no saved settings, answering its start
    ''' question with answer.
    ''' </summary>
    Public Function Start(ByVal formType As Type, Optional ByVal answer As DialogResult = DialogResult.No) As Form
        File.Delete(IniFile)
        Return Restart(formType, answer)
    End Function

    ''' <summary>
    ''' Shows a new main window of the given type with the settings saved so far.
    ''' </summary>
    Public Function Restart(ByVal formType As Type, Optional ByVal answer As DialogResult = DialogResult.No) As Form
        Dim form As Form = CType(Activator.CreateInstance(formType), Form)
        Answering(answer, Sub() form.Show())
        Return form
    End Function

    ''' <summary>
    ''' A private field or WithEvents control of target.
    ''' </summary>
    Public Function Member(ByVal target As Object, ByVal name As String) As Object
        Dim field As FieldInfo = target.GetType().GetField(name, ALL_INSTANCE)
        If field IsNot Nothing Then Return field.GetValue(target)
        Return target.GetType().GetProperty(name, ALL_INSTANCE).GetValue(target, Nothing)
    End Function

    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, ALL_INSTANCE).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Raises an event handler of target, as a click or a change does.
    ''' </summary>
    Public Sub Handle(ByVal target As Object, ByVal handlerName As String)
        CallPrivate(target, handlerName, target, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Runs action and answers with result every modal dialog that opens meanwhile. Returns the
    ''' texts those dialogs showed.
    ''' </summary>
    Public Function Answering(ByVal result As DialogResult, ByVal action As Action) As String
        Dim seen As New StringBuilder()
        Using timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                           If dialog.Modal Then
                                               seen.Append(Describe(dialog))
                                               dialog.DialogResult = result
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return seen.ToString()
    End Function

    Private Function Describe(ByVal dialog As Form) As String
        Dim text As New StringBuilder(dialog.Text)
        For Each control As Control In dialog.Controls
            text.Append("|" & control.Text)
        Next
        ' A message box keeps its message in a field of its own.
        Dim message As FieldInfo = dialog.GetType().GetField("msgbox_text", ALL_INSTANCE)
        If message IsNot Nothing Then text.Append("|" & CStr(message.GetValue(dialog)))
        Return text.ToString()
    End Function

    ''' <summary>
    ''' How many pixels of the picture, within area when one is given, have the colour.
    ''' </summary>
    Public Function CountColor(ByVal picture As Image, ByVal color As Color, Optional ByVal area As Rectangle = Nothing) As Integer
        Dim bitmap As Bitmap = CType(picture, Bitmap)
        If area.IsEmpty Then area = New Rectangle(Point.Empty, bitmap.Size)
        Dim count As Integer = 0
        For x As Integer = area.Left To area.Right - 1
            For y As Integer = area.Top To area.Bottom - 1
                If bitmap.GetPixel(x, y).ToArgb() = color.ToArgb() Then count += 1
            Next
        Next
        Return count
    End Function

End Module
