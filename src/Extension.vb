' Fills ComboBox1 with the file type name of each registry class key whose name starts with a dot,
' while ProgressBar21 steps once for each class key.
Imports Microsoft.Win32

Public Class Extension

    Private Sub Extension_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim kcount As Integer
        kcount = Registry.ClassesRoot.SubKeyCount
        Me.ProgressBar21.Maximum = kcount
        For Each s As String In Registry.ClassesRoot.GetSubKeyNames

            'value of the progress bar
            Me.progressbar21.Value = Me.progressbar21.Value + 1
            'refresh the progress bar
            Me.progressbar21.Refresh()

            'si c'est une extention
            If s.StartsWith(".") Then

                Dim subkey As RegistryKey
                Dim typeName As String
                subkey = Registry.ClassesRoot.OpenSubKey(s)
                typeName = subkey.GetValue("")
                subkey.Close()
                Try
                    ' A key with no default value yields Nothing, which the combo rejects by
                    ' throwing, so that extension is skipped; a type shared by several extensions
                    ' is added once for each of them.
                    Me.ComboBox1.Items.Add(typeName)
             
                Catch ex As Exception

                End Try

            End If
        Next

    End Sub
End Class
