<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs what a test does while answering the windows it opens modally: each message box is
''' closed and its text kept; each other form is named in the list and handed to the answer,
''' or closed when there is none or it fails. A call made inside an answer takes the windows
''' over until it returns.
''' </summary>
Module Dialogs

    Private handled As New HashSet(Of Form)
    Private current As Timer

    Public Function Shown(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim failure As Exception = Nothing
        Dim outer As Timer = current
        Dim timer As New Timer With {.Interval = 50}
        handled.UnionWith(Application.OpenForms.Cast(Of Form)())
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Visible AndAlso handled.Add(f) Then
                                           Dim box As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                           If box IsNot Nothing Then
                                               seen.Add(CStr(box.GetValue(f)))
                                               f.BeginInvoke(New Action(AddressOf f.Close))
                                           Else
                                               seen.Add(f.Name)
                                               f.BeginInvoke(Sub()
                                                                 Try
                                                                     If answer IsNot Nothing Then answer(f)
                                                                 Catch ex As Exception
                                                                     failure = ex
                                                                 End Try
                                                                 If failure IsNot Nothing OrElse answer Is Nothing Then f.Close()
                                                             End Sub)
                                           End If
                                       End If
                                   Next
                               End Sub
        If outer IsNot Nothing Then outer.Stop()
        current = timer
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
            current = outer
            If outer IsNot Nothing Then outer.Start()
        End Try
        If failure IsNot Nothing Then Throw New Exception("The answer to a window failed", failure)
        Return seen
    End Function

    ''' <summary>The text of the program's string table under that name.</summary>
    Public Function Text(ByVal name As String) As String
        Return New Resources.ResourceManager("IconXT.Strings", GetType(IconXT.MainForm).Assembly).GetString(name)
    End Function

    ''' <summary>Raises a protected On... event method of a control, as a tap on it does.</summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

End Module

''' <summary>The program's settings key under HKEY_CURRENT_USER.</summary>
Module Settings

    Public Const Key As String = "SOFTWARE\DALNOLIX Software\IconXT"

    Public Sub SaveColours(ByVal first As String, ByVal second As String)
        Using settings As RegistryKey = Registry.CurrentUser.CreateSubKey(Key)
            settings.SetValue("TopBarGrad1", first)
            settings.SetValue("TopBarGrad2", second)
        End Using
    End Sub

End Module
