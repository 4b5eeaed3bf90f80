' This form lets the user view and rewrite the .lnk shortcuts in the current user's pinned TaskBar
' and StartMenu folders, both under the roaming application-data folder. On load it fills two
' combo boxes with the shortcut names found there. Picking a name fills the name, target and icon
' fields from that link. The apply buttons then pass those fields to Create_ShortCut, which writes
' the .lnk through WScript.Shell. TextBox4 holds the root that every path is built from, so
' Form1_Load must fill it before any other handler runs. The cache buttons write two batch files
' to the working directory and start them.
Imports System.IO
Imports System.Runtime.InteropServices
Public Class Form1
#Region "Functions"

#Region "getIcon"
    ''' <summary>
    ''' Declares the ANSI ExtractIconEx from shell32; the large and small icon handles come back
    ''' through the ByRef Integer arguments.
    ''' </summary>
    Public Declare Function ExtractIconEx Lib "shell32.dll" Alias "ExtractIconExA" _
 (ByVal lpszFile As String, ByVal nIconIndex As Integer, _
 ByRef phiconLarge As Integer, ByRef phiconSmall As Integer, _
 ByVal nIcons As Integer) As Integer
    ''' <summary>
    ''' Asks for one icon at Index and, if no large handle comes back, tries index 0. The result is
    ''' the large or small handle wrapped as an Icon, or Nothing when neither call gives a large
    ''' handle.
    ''' </summary>
    Private Function ReturnIcon(ByVal Path As String, ByVal Index As Integer, Optional ByVal small As Boolean = False) As Drawing.Icon
        Dim lIcon As Integer
        Dim sIcon As Integer
        ExtractIconEx(Path, Index, lIcon, sIcon, 1)
        If lIcon = 0 Then
            ExtractIconEx(Path, 0, lIcon, sIcon, 1)
        End If
        If lIcon <> 0 Then
            If Not small Then
                Return Drawing.Icon.FromHandle(New IntPtr(lIcon))
            Else
                Return Drawing.Icon.FromHandle(New IntPtr(sIcon))
            End If
        End If
        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' Builds the link path as ShortCutPath\ShortCutname.lnk. CreateShortcut opens that link, or
    ''' starts a new one, and Save writes it over any file with the same name. The result is True
    ''' once Save returns; COM errors reach the caller, whose Catch shows them.
    ''' </summary>
    Function Create_ShortCut(ByVal TargetPath As String, _
                         ByVal ShortCutPath As String, _
                         ByVal ShortCutname As String, _
                         ByVal WorkPath As String, _
                         ByVal Window_Style As Integer, _
                         ByVal Icon As String)

        Dim WSshell, link As Object

        WSshell = CreateObject("WScript.Shell")

        link = WSshell.CreateShortcut(ShortCutPath & "\" & ShortCutname & ".lnk")

        link.TargetPath = TargetPath

        link.WorkingDirectory = WorkPath

        link.WindowStyle = Window_Style

        link.IconLocation = Icon

        link.Save()

        Return True

    End Function

    ''' <summary>
    ''' Writes Restart.bat to the current working directory, replacing it each time; the script
    ''' force-ends explorer.exe and starts it again.
    ''' </summary>
    Private Sub writeScript()
        Dim strScript As New System.Text.StringBuilder
        strScript.AppendLine("@echo off")
        strScript.AppendLine("taskkill /f /im explorer.exe")
        strScript.AppendLine("start explorer.exe")
        Using MyFile As New StreamWriter("Restart.bat")
            MyFile.Write(strScript.ToString)
        End Using
    End Sub
#End Region
    ''' <summary>
    ''' The link is written into the pinned TaskBar folder under TextBox4. The working directory is
    ''' the folder that holds the target in TextBox3. An empty or invalid target makes FileInfo
    ''' throw, and the message box shows why.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Applying changes on pinned item/s
        Try
            Dim fi As New FileInfo(TextBox3.Text)
            Create_ShortCut(TextBox3.Text,
                 TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar\",
                 TextBox1.Text,
                 fi.DirectoryName,
                 1,
                 TextBox2.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Removes the batch file written by Button3 or Button9. Any failure, such as the file
            ' never having been written, is ignored.
            My.Computer.FileSystem.DeleteFile("RebuildCache.bat")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The roaming application-data folder, the root of every pinned-folder path in this form.
        TextBox4.Text = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        'Set the Combobox to Taskbar
        Try
            ' If the folder is missing, GetFiles throws and the catch leaves the list empty. Each
            ' name loses its extension, so "Notepad.lnk" is listed as "Notepad".
            Dim di As New IO.DirectoryInfo(TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar")
            Dim aryFi As IO.FileInfo() = di.GetFiles("*.lnk")
            Dim fi As IO.FileInfo
            For Each fi In aryFi
                ComboBox1.Items.Add(fi.Name.Replace(fi.Extension, ""))
            Next
        Catch ex As Exception
        End Try

        Dim WshShell = CreateObject("WScript.Shell")
        ' When a TaskBar link named by TextBox1's current text exists, its Icon property is given
        ' TextBox2's path in quotes, and the link is saved before the StartMenu list is read.
        If My.Computer.FileSystem.FileExists(TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar\" & TextBox1.Text & ".lnk") = True Then
            With WshShell.CreateShortcut(TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar\" & TextBox1.Text & ".lnk")
                .Icon = """" & TextBox2.Text & """"
                .Save()
            End With
        End If

        'Set the combobox to StartMenu
        Try
            Dim di As New IO.DirectoryInfo(TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\StartMenu")
            Dim aryFi As IO.FileInfo() = di.GetFiles("*.lnk")
            Dim fi As IO.FileInfo
            For Each fi In aryFi
                ComboBox2.Items.Add(fi.Name.Replace(fi.Extension, ""))
            Next
        Catch ex As Exception
        End Try

    End Sub
    
    ''' <summary>
    ''' Tries the file as an image first. A file that Image.FromFile cannot read falls back to the
    ''' icon the shell shows for it. New Bitmap copies the picture, so the file is not held open
    ''' once Using disposes img. Only one of Image and BackgroundImage is set at a time, so the
    ''' previews don't overlap.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        'Browsing Icons
        OpenFileDialog1.Filter = "Icon(*.ico;*.exe)|*.ico;*.exe"
        Dim rt As DialogResult = OpenFileDialog1.ShowDialog
        If rt = Windows.Forms.DialogResult.OK Then
            Try
                PictureBox1.Image = Nothing
                Using img = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                    PictureBox1.BackgroundImage = New Bitmap(img)
                End Using
            Catch ex As Exception
                PictureBox1.BackgroundImage = Nothing
                Dim ic As Icon = Icon.ExtractAssociatedIcon(OpenFileDialog1.FileName)
                PictureBox1.Image = ic.ToBitmap
            End Try
            ' The chosen path is stored whichever branch drew the preview, and Button1 later uses
            ' it as the icon location.
            TextBox2.Text = OpenFileDialog1.FileName
        End If
    End Sub
    'The Icon Target
    Function GetTarget(ByVal strPath As String) As String
        'Returns name of file shortcut points to

        On Error GoTo L0

        ' On any error, control jumps to L0 and the function returns the text "Error occured."
        ' instead of throwing, so that text then appears in the target box.
        Dim WSshell, link As Object

        WSshell = CreateObject("WScript.Shell")

        ' For an existing path, CreateShortcut loads the saved link, so TargetPath reads its
        ' stored target.
        link = WSshell.CreateShortcut(strPath)

        GetTarget = link.TargetPath

        link = Nothing

        WSshell = Nothing

        Exit Function

L0:
        GetTarget = "Error occured."

    End Function
    ''' <summary>
    ''' Rebuilds the link path from TextBox4 and the selected name, then fills the target and a
    ''' preview of the link's shell icon. A failure part way leaves the fields set so far and shows
    ''' no message.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        'Set the Icon ,Target,And Name
        Try
            PictureBox1.BackgroundImage = Nothing
            TextBox1.Text = ComboBox1.SelectedItem
            TextBox3.Text = GetTarget(TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar\" & TextBox1.Text & ".lnk")
            Dim ic As Icon = Icon.ExtractAssociatedIcon(TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar\" & TextBox1.Text & ".lnk")
            PictureBox1.Image = ic.ToBitmap
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Try
            'Rebuild the icon cache
            My.Computer.FileSystem.WriteAllBytes("RebuildCache.bat", My.Resources.IconCache, False)
            ' The relative name runs the batch file from the working directory, in a hidden
            ' window. Process.Start does not wait, so the cache script and the restart script can
            ' run at the same time.
            Dim psi = New ProcessStartInfo("RebuildCache.bat")
            With psi
                .WindowStyle = ProcessWindowStyle.Hidden
            End With
            Process.Start(psi)

            'Restart the explorer
            writeScript()
            Dim psi2 = New ProcessStartInfo("Restart.bat")
            With psi2
                .WindowStyle = ProcessWindowStyle.Hidden
            End With
            Process.Start(psi2)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        'Open about form
        Form2.ShowDialog()
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' Opens the pinned TaskBar folder in Explorer.
        Process.Start("explorer", TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar")
    End Sub

    Private Sub MenuItem13_Click(sender As System.Object, e As System.EventArgs)
        Form3.Show()
    End Sub

    Private Sub MenuItem10_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' StartMenu counterpart of Button1, reading TextBox5 to TextBox7 and writing into the pinned
    ''' StartMenu folder.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        Try
            Dim fi As New FileInfo(TextBox6.Text)
            Create_ShortCut(TextBox6.Text,
                 TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\StartMenu\",
                 TextBox5.Text,
                 fi.DirectoryName,
                 1,
                 TextBox7.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' StartMenu counterpart of ComboBox1's handler, filling TextBox5 and TextBox6 and previewing
    ''' in PictureBox2.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            PictureBox2.BackgroundImage = Nothing
            TextBox5.Text = ComboBox2.SelectedItem
            TextBox6.Text = GetTarget(TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\StartMenu\" & TextBox5.Text & ".lnk")
            Dim ic As Icon = Icon.ExtractAssociatedIcon(TextBox4.Text & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\StartMenu\" & TextBox5.Text & ".lnk")
            PictureBox2.Image = ic.ToBitmap
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same icon browsing as Button4, but it fills PictureBox2 and TextBox7 for the StartMenu link.
    ''' </summary>
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        'Browsing Icons
        OpenFileDialog1.Filter = "Icon(*.ico;*.exe)|*.ico;*.exe"
        Dim rt As DialogResult = OpenFileDialog1.ShowDialog
        If rt = Windows.Forms.DialogResult.OK Then
            Try
                PictureBox2.Image = Nothing
                Using img = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                    PictureBox2.BackgroundImage = New Bitmap(img)
                End Using
            Catch ex As Exception
                PictureBox2.BackgroundImage = Nothing
                Dim ic As Icon = Icon.ExtractAssociatedIcon(OpenFileDialog1.FileName)
                PictureBox2.Image = ic.ToBitmap
            End Try
            TextBox7.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button3: it writes the IconCache resource bytes to RebuildCache.bat, starts
    ''' it, then writes and starts Restart.bat, with neither process awaited.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Try
            'Rebuild the icon cache
            My.Computer.FileSystem.WriteAllBytes("RebuildCache.bat", My.Resources.IconCache, False)
            Dim psi = New ProcessStartInfo("RebuildCache.bat")
            With psi
                .WindowStyle = ProcessWindowStyle.Hidden
            End With
            Process.Start(psi)

            'Restart the explorer
            writeScript()
            Dim psi2 = New ProcessStartInfo("Restart.bat")
            With psi2
                .WindowStyle = ProcessWindowStyle.Hidden
            End With
            Process.Start(psi2)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
