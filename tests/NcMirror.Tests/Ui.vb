Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives the forms as a user would: answers their message boxes and dialogs.</summary>
Module Ui

    ''' <summary>
    ''' Runs action and closes every window it opens (message boxes, dialogs, drawings), returning
    ''' what each said: a message box's text, else the window's name. fill, when given, may answer a
    ''' window itself and return True.
    ''' </summary>
    Function Answered(ByVal action As Action, Optional ByVal fill As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim said As New List(Of String)
        Dim closeNew As Action =
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If before.Contains(f) OrElse (fill IsNot Nothing AndAlso fill(f)) Then
                        Continue For
                    End If
                    Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    said.Add(If(text Is Nothing, f.Name, CStr(text.GetValue(f))))
                    f.Close()
                Next
            End Sub
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub() closeNew()
            t.Start()
            action()
            t.Stop()
        End Using
        closeNew()
        Return said
    End Function

    ''' <summary>A new empty folder.</summary>
    Function NewFolder() As String
        Dim d As String = IO.Path.Combine(IO.Path.GetTempPath(), "ncmirror-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>The lines of a file, as the program wrote them.</summary>
    Function LinesOf(ByVal path As String) As String()
        Return IO.File.ReadAllLines(path)
    End Function
End Module
