Imports System.Linq
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs what a test does while answering the windows it opens modally: each message box is
''' closed and its text kept; each other form is named in the list and handed to the answer,
''' or closed when there is none.
''' </summary>
Module Dialogs

    Public Function Shown(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Visible AndAlso handled.Add(f) Then
                                           Dim box As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           If box IsNot Nothing Then
                                               seen.Add(CStr(box.GetValue(f)))
                                               f.BeginInvoke(New Action(AddressOf f.Close))
                                           Else
                                               seen.Add(f.Name)
                                               f.BeginInvoke(If(answer Is Nothing, New Action(AddressOf f.Close), Sub() answer(f)))
                                           End If
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>The text of the program's string table under that name.</summary>
    Public Function Text(ByVal name As String) As String
        Return New Resources.ResourceManager("IconXT.Strings", GetType(IconXT.MainForm).Assembly).GetString(name)
    End Function

    ''' <summary>Raises a protected On... event method of a control, as a tap on it does.</summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

End Module
