' Lets the user pick which of two text files to create for a chosen folder: one inside the folder
' naming an icon from a skin library, and one in the Start menu folder pointing to the folder
' path. The folder's path and icon index come either from global state or, in "Predefined" mode,
' from FolderInfo.xml. On load, both checkboxes reflect which files already exist. Apply then
' writes or deletes each file to match the checkboxes.
Imports System.IO
Imports Microsoft.Win32
Imports System.Resources
Imports System.Globalization
Public Class BuildIcon
    Dim rm As New ResourceManager("IconXT.Strings", System.Reflection.Assembly.GetExecutingAssembly)
    Dim ci As CultureInfo = CultureInfo.CurrentCulture
    ' this variables are to store the resollution factor
    Dim xScaleFac As Single


    Dim yScaleFac As Single

    Private Sub BuildIcon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Calculate the resolution factors
        yScaleFac = Me.AutoScaleDimensions.Height / 96
        xScaleFac = Me.AutoScaleDimensions.Width / 96
        Dim BuildGrd As New TransparentLabel
        With BuildGrd
            .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
            .Bounds = New Rectangle(3 * xScaleFac, 2 * yScaleFac, 100 * xScaleFac, 16 * yScaleFac)
            .Text = rm.GetString("BuildGrd", ci)
        End With
        Me.Controls.Add(BuildGrd)
        BuildGrd.BringToFront()
        ProgressBar21.Value = 0

        ' The XML lookup uses the current culture's two-letter language code. Each folder node is
        ' read by child position: child 0 is the name, child 1 is the path and child 2 is the
        ' icon. If several nodes match, the last one wins. If none match, the earlier global
        ' values stay in place.
        If Mode = "Predefined" Then
            Try
                Dim docu As New Xml.XmlDocument
                docu.Load(Path.Combine(appath, "FolderInfo.xml"))
                Dim nodelist As Xml.XmlNodeList
                Dim folderinfo As Xml.XmlNode

                nodelist = docu.SelectNodes("/foldersinfo/" & ci.TwoLetterISOLanguageName & "/folder")
                For Each folderinfo In nodelist
                    If folderinfo.ChildNodes.Item(0).InnerText = Dossier_foldername Then
                        Dossier_folderpath = folderinfo.ChildNodes.Item(1).InnerText
                        Dossier_foldericon = folderinfo.ChildNodes.Item(2).InnerText
                    End If
                Next

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If


        ' The folder path is joined to "icon.lnk" with no separator, so it must already end with
        ' one. The Start menu path gets "\" added.
        If File.Exists(Dossier_folderpath & "icon.lnk") Then
            CheckBoxDossIcon.Checked = True
        Else
            CheckBoxDossIcon.Checked = False
        End If
        If File.Exists(PathStartMenu & "\" & Dossier_foldername & ".lnk") Then
            CheckBoxStartmenu.Checked = True
        Else
            CheckBoxStartmenu.Checked = False
        End If
    End Sub

    Private Sub BtnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnApply.Click
        If CheckBoxDossIcon.Checked = True Then
            Try
                ' The written line is "1#", then the skin library path, then ",-" and the icon
                ' value; an icon value of 12 ends the line with ",-12".
                Using FileSW As New StreamWriter(Dossier_folderpath & "icon.lnk")
                    FileSW.WriteLine("1#" & appath & "\Skins\" & Main_Pathdll & ",-" & Dossier_foldericon)
                    FileSW.Flush()
                End Using
            Catch ex As Exception

                MsgBox(ex.Message)

            End Try
        Else
            If File.Exists(Dossier_folderpath & "icon.lnk") Then
                File.Delete(Dossier_folderpath & "icon.lnk")
            End If
        End If


        If CheckBoxStartmenu.Checked = True Then
            Try

                Using FileSW As New StreamWriter(PathStartMenu & "\" & Dossier_foldername & ".lnk")
                    FileSW.WriteLine("1#" & """" & Dossier_folderpath & """")
                    FileSW.Flush()
                End Using

            Catch ex As Exception

                MsgBox(ex.Message)

            End Try
        Else
            If File.Exists(PathStartMenu & "\" & Dossier_foldername & ".lnk") Then
                File.Delete(PathStartMenu & "\" & Dossier_foldername & ".lnk")
            End If
        End If

        ' The bar reaches 100 even when a write failed and its message was shown.
        ProgressBar21.Value = 100

    End Sub

    Private Sub MenuBuildPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBuildPrevious.Click
        Me.Close()
    End Sub

    Private Sub MenuBuildFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBuildFinish.Click
        Me.Close()
        Finish = True
    End Sub

    Private Sub BuildIcon_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim ScreenG As Graphics = Me.CreateGraphics
        Try
            Dim regKey As RegistryKey
            ' CreateSubKey opens the key, or creates it if it is missing. Any failure, such as a
            ' value that does not convert with CInt, skips the gradient silently.
            regKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DALNOLIX Software\IconXT\")
            Gradient2.Drawgradient(ScreenG, Color.FromArgb(CInt(regKey.GetValue("TopBarGrad1"))), Color.FromArgb(CInt(regKey.GetValue("TopBarGrad2"))), New Rectangle(0, 0, Me.Width, 20 * yScaleFac))
            regKey.Close()
        Catch ex As Exception
        End Try

        ScreenG.Dispose()
    End Sub

End Class
