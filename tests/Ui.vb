Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives Form1 as a user would, on the test's thread.</summary>
Friend Module Ui

    Public Const DriveIcons As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons"
    Public ReadOnly DataFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")

    ''' <summary>A new folder under the system's temporary folder.</summary>
    Public Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "lorrorex-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Form1 shown, its Load done, with UserProfile pointed at a new folder.</summary>
    Public Function ShowForm1() As Form1
        Environment.SetEnvironmentVariable("UserProfile", NewFolder())
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Public Sub Click(control As Object)
        control.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Sub DoubleClick(control As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Sub MouseEnter(control As Control)
        GetType(Control).GetMethod("OnMouseEnter", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Function Field(target As Object, name As String) As Object
        Dim type As Type = target.GetType()
        While type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public) Is Nothing
            type = type.BaseType
        End While
        Return type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    ''' <summary>Pumps the test thread's messages until the condition holds, at most 20 seconds.</summary>
    Public Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(20)
        While Not condition() AndAlso Date.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(condition(), "timed out")
    End Sub

End Module

''' <summary>
''' Answers the dialogs that open while it lives, in order: a DialogResult closes a message box
''' with that button, a path is typed into a file or folder dialog and confirmed, Nothing cancels.
''' The texts of the message boxes are kept in Messages.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly _answers As Queue(Of Object)
    Private ReadOnly _answered As New HashSet(Of Form)
    Private WithEvents _timer As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(ParamArray answers As Object())
        _answers = New Queue(Of Object)(answers)
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles _timer.Tick
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not form.Modal OrElse Not form.Visible OrElse _answered.Contains(form) Then Continue For
            _answered.Add(form)
            Dim reply As Object = If(_answers.Count > 0, _answers.Dequeue(), Nothing)
            If form.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(Field(form, "msgbox_text")))
                ' The box may run on another thread: it is closed on its own.
                form.BeginInvoke(New Action(Sub() form.DialogResult = If(reply, DialogResult.Cancel)))
            Else
                Dim dialog As Object = Field(form, "owner")
                form.BeginInvoke(New Action(Sub() Confirm(dialog, reply)))
            End If
        Next
    End Sub

    Private Shared Sub Confirm(dialog As Object, reply As Object)
        If reply Is Nothing Then
            DirectCast(Field(dialog, "cancelButton"), Button).PerformClick()
        ElseIf TypeOf dialog Is FileDialog Then
            DirectCast(Field(dialog, "fileNameComboBox"), ComboBox).Text = CStr(reply)
            DirectCast(Field(dialog, "openSaveButton"), Button).PerformClick()
        Else
            DirectCast(dialog, FolderBrowserDialog).SelectedPath = CStr(reply)
            DirectCast(Field(dialog, "okButton"), Button).PerformClick()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub

End Class
