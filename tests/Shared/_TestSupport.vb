Imports System.IO
Imports System.Reflection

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
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.Modal AndAlso f.Visible AndAlso handled.Add(f) Then
                        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        seen.Add(If(field Is Nothing, f.Text, String.Concat(f.Text, ": ", field.GetValue(f))))
                        ' The step runs from the message queue, so dialogs it opens are answered too.
                        If handled.Count <= steps.Length Then
                            Dim [step] As Action(Of Form) = steps(handled.Count - 1)
                            f.BeginInvoke([step], f)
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
        Return seen
    End Function

    ''' <summary>
    ''' A step that answers a message box, e.g. OK or Yes.
    ''' </summary>
    Public Function Answer(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

End Module
