Imports Microsoft.Win32
Imports System.xml
Imports System.reflection
Imports System.Drawing
Imports System.runtime

Public Class FileType

    Private Sub FileType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Every subkey of HKEY_CLASSES_ROOT advances the progress bar by one, and only names starting
    ''' with "." become rows. The bar's maximum is the subkey count, so it fills as the loop ends.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim kcount As Integer
        Dim typeName As String
        Dim openCommand As String
        Dim iconPath As String
        Dim xlistitem As ListViewItem
        Dim xsubkey As RegistryKey
        kcount = Registry.ClassesRoot.SubKeyCount
        Me.progressbar21.Value = 0
        Me.Listview1.Items.Clear()
        Me.progressbar21.Maximum = kcount
        For Each s As String In Registry.ClassesRoot.GetSubKeyNames

            'value of the progress bar
            Me.progressbar21.Value = Me.progressbar21.Value + 1
            'refresh the progress bar
            Me.progressbar21.Refresh()

            'si c'est une extention
            If s.StartsWith(".") Then

                'definition der listitem
                xlistitem = New ListViewItem(s)

                'recupere le file type
                xsubkey = Registry.ClassesRoot.OpenSubKey(s)
                ' The default value of an extension key is its file type name, and the icon and
                ' open command are read under that type's key.
                typeName = xsubkey.GetValue("")
                ' Row columns are extension, type, icon and command, and
                ' ListView1_SelectedIndexChanged reads them by index 1 to 3.
                xlistitem.SubItems.Add(typeName)
                Try

                    'on recupere l icone
                    Dim looksubkey As RegistryKey
                    looksubkey = Registry.ClassesRoot.OpenSubKey(typeName + "\DefaultIcon\")
                    iconPath = looksubkey.GetValue("")
                    xlistitem.SubItems.Add(iconPath)
                    looksubkey.Close()
                Catch ex As Exception
                    ' A type without DefaultIcon gets an empty icon column, so the command stays
                    ' in the fourth one.
                    xlistitem.SubItems.Add("")
                End Try

                ' A type key without Shell\Open\Command gives Nothing, so the exception adds no
                ' command column to the row.
                Try
                    'on recupere le programme
                    Dim looksubkey2 As RegistryKey
                    looksubkey2 = Registry.ClassesRoot.OpenSubKey(typeName + "\Shell\Open\Command\")

                    openCommand = looksubkey2.GetValue("")
                    xlistitem.SubItems.Add(openCommand)
                    looksubkey2.Close()
                Catch ex As exception

                End try

                'on ajoute au listview
                Me.Listview1.Items.Add(xlistitem)
                xsubkey.Close()

            End If


        Next

    End Sub

   
    ''' <summary>
    ''' The modal dialog is disposed by hand because closing a form shown with ShowDialog does not
    ''' dispose it.
    ''' </summary>
    Private Sub ButtonNewExtension_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNewExtension.Click
        Dim ext As New Extension
        ext.ShowDialog()
        ext.Dispose()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If Listview1.SelectedIndices.Count > 0 Then

            Dim itm As ListViewItem
            itm = ListView1.Items(Listview1.SelectedIndices(0))

            ' A row without a command has fewer subitems, so the indexed read throws and its
            ' message is shown instead.
            Try
                LblExt.Text = "Extension : " + itm.Text
                LblFileType.Text = "File Type : " + itm.SubItems(1).Text
                LblIcon.Text = "Icon : " + itm.SubItems(2).Text
                LblApplication.Text = "Application : " + itm.SubItems(3).Text
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

    End Sub
End Class
