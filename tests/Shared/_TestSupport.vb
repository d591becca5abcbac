Imports System.IO
Imports System.Reflection

' Forms' default instances and the programs' shared settings allow one test at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test support shared by the test projects: fresh database files, and modal dialogs answered from
''' a timer on the test's own thread, so that no test waits for a person.
''' </summary>
Public Module _TestSupport

    ''' <summary>
    ''' A new folder holding the SQLite stand-ins that 000_Common/db/make_db.sh makes.
    ''' </summary>
    Public Function Make_Databases() As String
        Dim top As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(top, "000_Common"))
            top = Path.GetDirectoryName(top.TrimEnd("/"c))
        Loop
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Using p As Process = Process.Start(New ProcessStartInfo("sh", String.Format("""{0}"" ""{1}""", Path.Combine(top, "000_Common/db/make_db.sh"), folder)) With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Return folder
    End Function

    ''' <summary>
    ''' Runs action. Every modal form that opens meanwhile (message boxes included) goes to the next
    ''' of the steps, in order; once the steps run out, each is closed with Cancel. Returns each
    ''' dialog as "title: message" in the order they opened.
    ''' </summary>
    Public Function Run_Modal(ByVal action As Action, ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 50}
        Dim deadline As Date = Date.Now.AddSeconds(30)
        Dim close_All As Action =
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                    f.DialogResult = DialogResult.Cancel
                Next
            End Sub
        AddHandler timer.Tick,
            Sub()
                ' A dialog left open by a broken step is closed, so the test fails instead of hanging.
                If Date.Now > deadline Then
                    seen.Add("timed out")
                    deadline = Date.MaxValue
                    close_All()
                End If
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.Modal AndAlso f.Visible AndAlso handled.Add(f) Then
                        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        seen.Add(If(field Is Nothing, f.Text, String.Concat(f.Text, ": ", field.GetValue(f))))
                        ' The step runs from the message queue, so dialogs it opens are answered too.
                        If handled.Count <= steps.Length Then
                            Dim [step] As Action(Of Form) = steps(handled.Count - 1)
                            f.BeginInvoke(New Action(
                                Sub()
                                    Try
                                        [step](f)
                                    Catch ex As Exception
                                        ' A failed step closes every dialog; its failure is thrown once the action returns.
                                        failure = If(failure, ex)
                                        close_All()
                                    End Try
                                End Sub))
                        Else
                            f.DialogResult = DialogResult.Cancel
                        End If
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception(String.Join(" | ", seen), failure)
        Return seen
    End Function

    ''' <summary>
    ''' Raises a control's event as the user's action would, through its protected On... method:
    ''' Raise(txtZip, "KeyUp", New KeyEventArgs(Keys.Return)).
    ''' </summary>
    Public Sub Raise(ByVal ctrl As Control, ByVal eventName As String, ByVal e As EventArgs)
        ctrl.GetType().GetMethod("On" & eventName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {e})
    End Sub

    ''' <summary>
    ''' A step that answers a message box, e.g. OK or Yes.
    ''' </summary>
    Public Function Answer(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

End Module
