Imports System.Text.RegularExpressions, System.IO, System.Net
''' <summary>
''' Friend Class cSteam is the form that swaps a custom .wav file in for another sound file. It also
''' checks a web page for a newer release on load, and it remembers both paths in textboxfilter.txt.
''' It can build copy-script text from the two paths, copy it to the clipboard, or save it as a .bat
''' file.
''' </summary>
Friend Class cSteam
    ''' <summary>
    ''' The version compared as text against the version read from the update page, so both keep the
    ''' "v" prefix.
    ''' </summary>
    Private CurrentVersion As String = "v1.0"
    Private ProgramName As String = "cSteamMod"
    Private SiteName As String = "http://updates.example/version.html"
    ''' <summary>
    ''' GetVer and GetVerLink are filled by AutoUpdate from the last matching entry on the page and
    ''' stay Nothing when nothing matches.
    ''' </summary>
    Private version, GetVer, GetVerLink As String
    Private GetUpd As Integer

    Public Sub AutoUpdate()

        ' Downloads the whole page synchronously. A failed request raises a WebException, which
        ' only cSteam_Load catches.
        Dim httpRequest As HttpWebRequest = WebRequest.Create(SiteName)
        Dim httpResponse As HttpWebResponse = httpRequest.GetResponse
        Dim streamRead As New StreamReader(httpResponse.GetResponseStream)
        Dim content As String = streamRead.ReadToEnd
        streamRead.Close()
        httpResponse.Close()
        ' Matches entries such as "cSteamMod=v1.2=somepath.rar" anywhere in the page text.
        Dim Reg As New Regex(ProgramName + "=v(\d+).(\d+)=(.*?).rar")
        Dim ver = Reg.Matches(content)

        'Get version and link of program from website
        For Each verUrl As Match In ver
            ' Splitting "cSteamMod=v1.2=somepath.rar" on "=" gives the program name, "v1.2" and
            ' the link. Each later match overwrites the earlier values.
            Dim nVer() As String = Split(verUrl.ToString, "=")
            GetVer = nVer(1)
            GetVerLink = nVer(2)
        Next

        ' This is an ordinal string comparison, not a numeric one. For example, "v1.2" > "v1.0" is
        ' True, so the prompt appears.
        If GetVer > CurrentVersion Then
            GetUpd = MsgBox(vbCrLf + "New Update is available" + vbCrLf + "Current version: " + CurrentVersion + vbCrLf + "New Version: " + GetVer + vbCrLf + vbCrLf + "Update Now?", MsgBoxStyle.YesNo, "Update")

            If GetUpd = vbYes Then
                Dim UpdDlg As New SaveFileDialog()
                ' Suggests the archive's own file name as the default save name.
                UpdDlg.FileName = System.IO.Path.GetFileName(GetVerLink)
                If UpdDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' Downloads with no credentials and no progress UI, a 100000 ms timeout, and
                    ' overwrite on.
                    My.Computer.Network.DownloadFile(GetVerLink, UpdDlg.FileName, "", "", False, 100000, True)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Only a WebException from the update check is swallowed, so the form still opens offline. Any
    ''' other exception still propagates out of Load.
    ''' </summary>
    Private Sub cSteam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Start without the update check when the site can't be reached
        Try
            AutoUpdate()
        Catch ex As WebException
        End Try
        'Open the text file and read it and load into the textbox
        If File.Exists("textboxfilter.txt") Then
            ' Reads the two lines in the same order that Save writes them: custom sound first,
            ' then the sound to replace. The path is relative, so it resolves against the current
            ' working directory.
            Using reader As New StreamReader("textboxfilter.txt")
                customsound.Text = reader.ReadLine
                steamsound.Text = reader.ReadLine

            End Using
        End If
    End Sub

    ''' <summary>
    ''' Rewrites textboxfilter.txt from scratch on each call so the next Load restores both fields.
    ''' </summary>
    Private Sub Save()
        'Open the text file and write the text in the textbox.
        Using writer As New StreamWriter("textboxfilter.txt")
            writer.WriteLine(customsound.Text)
            writer.WriteLine(steamsound.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Fills the source path, which ReplaceButton copies from.
    ''' </summary>
    Private Sub Browse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse1.Click
        Using ofd As New OpenFileDialog
            ofd.Filter = ".WAV Only! | *.wav;.new;"
            ofd.Title = "Select New Sound"
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                customsound.Text = ofd.FileName
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Fills the target path, which ReplaceButton overwrites.
    ''' </summary>
    Private Sub Browse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse2.Click
        Using ofd As New OpenFileDialog
            ofd.Filter = ".WAV Only! | *.wav;"
            ofd.Title = "Select Old Sound"
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                steamsound.Text = ofd.FileName
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Both fields must be non-empty. The paths are saved before the copy, so they persist even if
    ''' the copy then throws.
    ''' </summary>
    Private Sub ReplaceButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReplaceButton.Click
        If customsound.Text = "" Or steamsound.Text = "" Then
            MessageBox.Show("Field can't be empty!", "Error")
            Exit Sub
        End If

        Save()
        ' Overwrites the target sound with the custom file.
        My.Computer.FileSystem.CopyFile(customsound.Text, steamsound.Text, True)
    End Sub

    Private Sub taskButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles taskButton.Click
        ' When Help is checked, a help image opens in addition to the Task Scheduler console.
        If Help.Checked = True Then
            Process.Start("http://i.imgur.com/D1Kvt2H.gif")
        End If
        Process.Start("taskschd.msc")

    End Sub

    Private Sub Play2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Play2.Click
        If steamsound.Text = "" Then
            MessageBox.Show("Field can't be empty!", "Error")
            Exit Sub
        End If

        ' Background mode returns immediately while playback continues, so the form stays
        ' responsive.
        My.Computer.Audio.Play(steamsound.Text, Microsoft.VisualBasic.AudioPlayMode.Background)
    End Sub

    Private Sub Play1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Play1.Click
        If customsound.Text = "" Then
            MessageBox.Show("Field can't be empty!", "Error")
            Exit Sub
        End If

        My.Computer.Audio.Play(customsound.Text, Microsoft.VisualBasic.AudioPlayMode.Background)
    End Sub

    Private Sub Clip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clip1.Click
        If customsound.Text = "" Then
            MessageBox.Show("Field can't be empty!", "Error")
            Exit Sub
        End If

        My.Computer.Clipboard.SetText(customsound.Text)

    End Sub

    Private Sub Clip2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clip2.Click
        If steamsound.Text = "" Then
            MessageBox.Show("Field can't be empty!", "Error")
            Exit Sub
        End If

        My.Computer.Clipboard.SetText(steamsound.Text)

    End Sub

    Private Sub generateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles generateButton.Click
        ' Mirrors the two paths into the script fields so the generated text always uses the
        ' current selections.
        filepath1.Text = customsound.Text
        filename2.Text = steamsound.Text
        ' Builds the script by plain concatenation of the command, quote and path pieces held in
        ' controls. Changing any of those controls changes the output.
        TextBox9.Text = xcopyBox.Text + quote1.Text + filepath1.Text + quote2.Text + quote3.Text + filename2.Text + quote4.Text + Label3.Text

    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Process.Start("https://files.example/sounds/xfire_im_sound.wav")
    End Sub

    Private Sub Clip3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clip3.Click
        ' An empty TextBox9 means generateButton has not run yet.
        If TextBox9.Text = "" Then
            MsgBox("Please generate the script before trying to copy it!")
        Else
            My.Computer.Clipboard.SetText(TextBox9.Text)
        End If
    End Sub

    Private Sub saveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveButton.Click

        SaveFileDialog1.FileName = "cSteam Modifier Custom Sounds"
        SaveFileDialog1.Filter = "Batch File (*.bat*)|*.bat"
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Overwrites the chosen file and writes UTF-8 without a byte-order mark, so the file's
            ' first bytes are the script text itself.
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, TextBox9.Text, False, New System.Text.UTF8Encoding(False))
        End If

    End Sub

    Private Sub GPL3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPL3.Click
        Process.Start("https://www.gnu.org/licenses/gpl-3.0.en.html")

    End Sub

    ''' <summary>
    ''' Help is only read when taskButton is clicked, so this handler does nothing.
    ''' </summary>
    Private Sub Help_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.CheckedChanged

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Process.Start("https://code.example/sound-modifier")

    End Sub

    Private Sub filename2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filename2.TextChanged

    End Sub

    ''' <summary>
    ''' No Handles clause is attached, so this method runs only if it is wired up elsewhere.
    ''' </summary>
    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripContainer1_BottomToolStripPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripContainer1.BottomToolStripPanel.Click

    End Sub
End Class
