' Runs a Windows Forms wizard that prepares a removable card: it lists ready removable drives,
' quick-formats the chosen one as FAT32, then copies a firmware folder from beside the executable
' and overwrites several files on the card with embedded resources. The steps are ordered by
' enabling and disabling controls. Loading enables but_s1, formatting enables but_s4 and the
' colour buttons, and a finished transfer disables but_s4 again. FilePath is set only by
' but_s4_Click and is read by CopyToSD_Click. Two timers run on their own: OnStart asks once about
' an update check, and Reclama steps the embedded browser through a short numbered series of
' pages.
Imports System
Imports System.Net
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic


Public Class Main
    ''' <summary>
    ''' Windows message number that the system sends when a device is attached or removed.
    ''' </summary>
    Const WM_DEVICECHANGE As Integer = &H219
    Dim FileName, FilePath, BackupPath, AppPath As String
    Dim salvare_necesara As Boolean
    Dim model As String
    Dim id_reclama As Integer

    Private Declare Function SHFormatDrive Lib "shell32" Alias "SHFormatDrive" _
     (ByVal hWnd As Long, ByVal Drive As Long, _
     ByVal fmtID As Long, ByVal Options As Long) As Long

    Private Declare Function GetDriveType Lib "kernel32" Alias "GetDriveTypeA" _
     (ByVal nDrive As String) As Long

    Private Const FORMAT_FULL As Integer = &H1

    ''' <summary>
    ''' Returns everything up to and including the last backslash, by rejoining all split parts but
    ''' the last. For example "C:\a\b.txt" gives "C:\a\", and a name with no backslash gives "".
    ''' </summary>
    Function GetPath(ByVal filename As String) As String

        Dim temp() As String = filename.Split("\"c)
        Dim result As String = ""

        For i As Integer = 0 To temp.Length - 2
            result += temp(i) & "\"
        Next i
        Return result
    End Function

    ''' <summary>
    ''' Returns the text after the last backslash, which is the whole string when there is none, or
    ''' "" when it ends in a backslash.
    ''' </summary>
    Function GetFileName(ByVal filename As String) As String

        Dim temp() As String = filename.Split("\"c)
        Return temp(temp.Length - 1)
    End Function

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The trailing backslash lets later code append folder names directly.
        AppPath = Application.StartupPath & "\"
        EnumUSBDrive(DriveList1)

        If DriveList1.Text <> "" Then but_s1.Enabled = True
        s1.Visible = True
        OnStart.Enabled = True
        Reclama.Enabled = True
        ' Starts at 1 so the first Reclama tick loads id 2.
        id_reclama = 1

    End Sub

   ''' <summary>
   ''' Lists only drives that are ready and removable. DriveInfo.Name includes the trailing
   ''' backslash, as in "E:\", and callers rely on it both when appending file names and when
   ''' trimming to "E:". The box text becomes the first drive, or "" when none is found, which is
   ''' what the callers test for.
   ''' </summary>
   Public Sub EnumUSBDrive(ByVal Box As ComboBox)
        Dim DisksArray As IO.DriveInfo() = IO.DriveInfo.GetDrives()
        Box.Items.Clear()
        For Each DriveLoop As System.IO.DriveInfo In DisksArray
            If DriveLoop.IsReady AndAlso DriveLoop.DriveType = IO.DriveType.Removable Then
                Box.Items.Add(DriveLoop.Name)
            End If
        Next
        If Box.Items.Count > 0 Then
            Box.Text = Box.Items(0).ToString()
        Else
            Box.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Copies wmt_scriptcmd from the FilePath root to the selected drive's root. On any error the
    ''' drive list is rebuilt, because the card may have been removed.
    ''' </summary>
    Private Sub CopyToSD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DriveList1.Items.Count > 0 Then
            Try
                Dim bytes As Byte() = File.ReadAllBytes(FilePath & "wmt_scriptcmd")
                File.WriteAllBytes(DriveList1.Text & "wmt_scriptcmd", bytes)
                MsgBox("wmt_scriptcmd transfered into " & DriveList1.Text & " !")
            Catch ex As Exception
                MsgBox("Error on data transfer !", vbCritical)
                Call EnumUSBDrive(DriveList1)
            End Try
        Else
            MsgBox("Please insert USB Drive !", vbCritical)
            Exit Sub
        End If

    End Sub

    Private Sub About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        about_form.Show()
    End Sub


    Private Sub RefreshUSB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshUSB1.Click
        EnumUSBDrive(DriveList1)

        ' Keeps the format button in step with whether any removable drive is listed.
        If DriveList1.Text <> "" Then but_s1.Enabled = True Else but_s1.Enabled = False
    End Sub


    ''' <summary>
    ''' Two confirmations are required, and each defaults to No.
    ''' </summary>
    Private Sub but_s1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_s1.Click
        If MessageBox.Show("Do you want format drive " & DriveList1.Text & " ?", "UberoidTool Message", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            Dim d As DialogResult = MessageBox.Show("WARNING: Formatting will erase ALL data on this drive." & vbCrLf _
            & "To format this drive, click YES. To quit, click NO.", _
            "UberoidTool Message : Format Drive " & DriveList1.Text, _
            MessageBoxButtons.YesNo, _
            MessageBoxIcon.Warning, _
            MessageBoxDefaultButton.Button2)


            If d = DialogResult.Yes Then
                wait_s1.Visible = True
                ' Lets the wait label paint before the UI thread blocks in WaitForExit.
                Application.DoEvents()

                Dim psi = New System.Diagnostics.ProcessStartInfo()
                psi.FileName = "format.com"
                ' Remove(2) keeps only the first two characters, so "E:\" becomes "E:", the form
                ' format.com expects. /q selects a quick format.
                psi.Arguments = "/fs:FAT32 /v:UBEROID /q " & DriveList1.Text.Remove(2)
                psi.UseShellExecute = False
                psi.CreateNoWindow = True
                psi.RedirectStandardOutput = True
                psi.RedirectStandardInput = True

                Dim process = System.Diagnostics.Process.Start(psi)
                Dim sw = process.StandardInput
                ' The empty line answers format.com's prompt to press ENTER before it starts.
                sw.Write("" & vbCrLf)
                process.WaitForExit()

            End If
        End If

        ' Reached whether or not formatting ran. It moves the wizard to step two: the drive choice
        ' is locked, and the transfer and colour buttons are enabled.
        wait_s1.Visible = False

        s1.Visible = False
        s1_ok.Visible = True
        but_s1.Enabled = False
        DriveList1.Enabled = False
        RefreshUSB1.Enabled = False

        s2.Visible = True
        but_s4.Enabled = True
        btBlue.Enabled = True
        btGreen.Enabled = True


    End Sub


    ''' <summary>
    ''' Quick-formats every ready removable drive in turn, with no prompt. It uses the same stdin
    ''' answer and blocking wait as but_s1.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim DisksArray As IO.DriveInfo() = IO.DriveInfo.GetDrives()

        For Each DriveLoop As System.IO.DriveInfo In DisksArray
            If DriveLoop.IsReady AndAlso DriveLoop.DriveType = IO.DriveType.Removable Then
                Dim psi = New System.Diagnostics.ProcessStartInfo()
                psi.FileName = "format.com"
                psi.Arguments = "/fs:FAT /v:MyVolume /q " & DriveLoop.Name.Remove(2)
                psi.UseShellExecute = False
                psi.CreateNoWindow = True
                psi.RedirectStandardOutput = True
                psi.RedirectStandardInput = True

                Dim process = System.Diagnostics.Process.Start(psi)
                Dim sw = process.StandardInput
                sw.Write("" & vbCrLf)
                process.WaitForExit()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies Src into Dest recursively and returns True when done. It returns False, the
    ''' function's default, when Src is missing or the user cancels the overwrite prompt. Nested
    ''' calls pass bQuiet = True, so only the top-level call can ask. Exceptions from the file
    ''' operations are not caught here and reach the caller.
    ''' </summary>
    Public Function CopyDirectory(ByVal Src As String, ByVal Dest As String, Optional bQuiet As Boolean = False) As Boolean
        ' Mono maps backslashes in file calls but not in the directory calls below.
        Src = Src.Replace("\"c, Path.DirectorySeparatorChar)
        Dest = Dest.Replace("\"c, Path.DirectorySeparatorChar)
        If Not Directory.Exists(Src) Then
            MsgBox("Folder 'firmwareinstall' not found !", vbExclamation )
            Exit Function
        End If

        If Directory.Exists(Dest) AndAlso Not bQuiet Then
            If MessageBox.Show("directory " & Dest & " already exists." & vbCrLf & _
                      "If you continue, any files with the same name " & _
                      "will be overwritten", "Continue?", _
                      MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
                      MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
                Exit Function
            End If
        End If
        ' Ensures Dest ends in a separator so that entry names can be appended, turning
        ' "E:\FirmwareInstall" into "E:\FirmwareInstall\". Dest must not be empty, or Substring
        ' throws.
        If Dest.Substring(Dest.Length - 1, 1) <> Path.DirectorySeparatorChar Then
            Dest += Path.DirectorySeparatorChar
        End If

        If Not Directory.Exists(Dest) Then
            Directory.CreateDirectory(Dest)
        End If

        Dim nameParts() As String
        Dim entries() As String = Directory.GetFileSystemEntries(Src)

        For Each strItem As String In entries
            If Directory.Exists(strItem) Then
                CopyDirectory(strItem, Dest & Path.GetFileName(strItem), True)
            Else
                File.Copy(strItem, Dest & Path.GetFileName(strItem),True)
                ' Splitting on backslash yields the bare name only where the separator is a
                ' backslash. Names of 50 characters or more are not shown.
                nameParts = strItem.Split("\"c)
                If nameParts(nameParts.Length - 1).Length < 50 Then
                    wait_s4.Text = "Copy file : " & nameParts(nameParts.Length - 1)
                End If
                ' Pumping messages after each file keeps wait_s4 updating and the window
                ' responsive during a long copy.
                Application.DoEvents()
            End If
        Next

        Return True
    End Function


    ''' <summary>
    ''' The colour buttons stay disabled from here on. When CopyDirectory returns False, only an
    ''' error box appears and nothing on the card is replaced.
    ''' </summary>
    Private Sub but_s4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_s4.Click
        wait_s4.Visible = True
        btBlue.Enabled = False
        btGreen.Enabled = False

        Application.DoEvents()
        ' FilePath holds the drive root with its trailing backslash. CopyToSD_Click later reads
        ' from the same value.
        FilePath = DriveList1.Text
        ' The source lies next to the program, whatever folder the tool is started from.
        ' FilePath is a drive root such as "E:\", so the target becomes "E:\FirmwareInstall".
        If CopyDirectory(AppPath & "firmwareinstall", FilePath & "FirmwareInstall", False) = True Then

            Dim bytes As Byte()
            ' Each resource is cast to Byte(), so it must be stored as a byte array. A missing
            ' name yields Nothing, which makes WriteAllBytes throw.
            Dim rm As New System.Resources.ResourceManager("UberoidTool.Resources", System.Reflection.Assembly.GetExecutingAssembly())

            ' The original autorun.sh, just copied afresh from the source, is kept before it is
            ' replaced, over the backup of an earlier transfer to the same card.
            File.Copy(FilePath & "FirmwareInstall\autorun.sh", FilePath & "FirmwareInstall\autorun_org.sh", True)
            bytes = DirectCast(rm.GetObject("autorun"), Byte())
            File.WriteAllBytes(FilePath & "FirmwareInstall\autorun.sh", bytes)

            bytes = DirectCast(rm.GetObject("init_env_uboot"), Byte())
            ' The env subfolder must already exist from the copied source, or WriteAllBytes
            ' throws.
            File.WriteAllBytes(FilePath & "FirmwareInstall\env\init_env_uboot", bytes)

            bytes = DirectCast(rm.GetObject("wmt_scriptcmd_1"), Byte())
            ' This file goes to the card root, not into FirmwareInstall. It is the same name
            ' CopyToSD_Click reads.
            File.WriteAllBytes(FilePath & "wmt_scriptcmd", bytes)

            bytes = DirectCast(rm.GetObject("wmt_scriptcmd_2"), Byte())
            File.WriteAllBytes(FilePath & "wmt_scriptcmd_2", bytes)

            MessageBox.Show("*  Uberoid completed successfully !" & vbCrLf & vbCrLf & _
                 "*  Please turn OFF your tablet !" & vbCrLf & vbCrLf & _
                 "*  Safety remove the SD card from PC and insert into tablet !" & vbCrLf & vbCrLf & _
                 "*  Turn ON your tablet and boot from SD Card !")
            ' The transfer cannot be repeated without restarting the form.
            but_s4.Enabled = False
            wait_s5.Visible = True

        Else : MessageBox.Show("Error copying Uberoid !")
        End If
        wait_s4.Visible = False

    End Sub

    ''' <summary>
    ''' The target is a constant starting with "www", so Process.Start always runs and hands it to
    ''' the shell to open.
    ''' </summary>
    Private Sub link_quavovia_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles link_quavovia.LinkClicked
        Dim target As String = "www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID"
        If vbNullString <> target And target.StartsWith("www") Then
            Process.Start(target)
        Else
            MessageBox.Show("Item clicked: " & target)
        End If
    End Sub

    Private Sub link_TechKnow_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles link_TechKnow.LinkClicked
        Dim target As String = "www.forum.example/forum/index.php?action=treasury"
        If vbNullString <> target And target.StartsWith("www") Then
            Process.Start(target)
        Else
            MessageBox.Show("Item clicked: " & target)
        End If
    End Sub

    ''' <summary>
    ''' Opens the Windows Safely Remove Hardware dialog through rundll32, and blocks the form until
    ''' that dialog is closed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim psi = New System.Diagnostics.ProcessStartInfo()
        psi.FileName = "RunDll32.exe"
        psi.Arguments = "shell32.dll,Control_RunDLL hotplug.dll"
        psi.UseShellExecute = False
        psi.CreateNoWindow = True
        psi.RedirectStandardOutput = True
        psi.RedirectStandardInput = True

        Dim process = System.Diagnostics.Process.Start(psi)
        Dim sw = process.StandardInput
        sw.Write("" & vbCrLf)
        process.WaitForExit()
    End Sub

    Private Sub OnStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnStart.Tick
        ' Disabling first makes the question appear once. Otherwise the timer could tick again
        ' while the message box runs its own message loop.
        OnStart.Enabled = False
        If MessageBox.Show("Do you want check for update ?", "UberoidTool Message", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            ' WebRequest.Create is narrowed implicitly to HttpWebRequest. The POST sends no body.
            Dim request As System.Net.HttpWebRequest = WebRequest.Create("http://update.example/web_ip.php")
            request.Method = "POST"
            request.UserAgent = "test"
            request.ContentType = "application/x-www-form-urlencoded"


            ' GetResponse throws WebException on network errors or error status codes; it is caught
            ' so that response stays Nothing and no update window opens. It blocks the UI thread.
            Dim response As WebResponse = Nothing
            Try
                response = request.GetResponse()
            Catch ex As WebException
            End Try

            If Not response Is Nothing Then
                Dim strm As Stream = response.GetResponseStream()
                Dim sr As New StreamReader(strm)
                Dim app As String = sr.ReadToEnd()
                ' The whole response body is shown as plain text in UpdateForm's default instance.
                UpdateForm.Show()
                UpdateForm.web_mesaj.Text = app


                ' Closing the reader also closes the response stream it wraps.
                sr.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The target is a non-empty constant, so the browser branch is always taken.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Dim target As String = "http://signup.wazzub.info/?lrRef=YOUR_REFERRAL_ID"

        If vbNullString <> target Then
            Process.Start(target)
        Else
            MessageBox.Show("Item clicked: " & target)
        End If
    End Sub

    ''' <summary>
    ''' This is the same behaviour and target as PictureBox2_Click, offered from a link label.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim target As String = "http://signup.wazzub.info/?lrRef=YOUR_REFERRAL_ID"

        If vbNullString <> target Then
            Process.Start(target)
        Else
            MessageBox.Show("Item clicked: " & target)
        End If
    End Sub

    ''' <summary>
    ''' Each tick raises id_reclama, but pages load only for values 2 through 10. For example, the
    ''' ninth tick after load gives 10 and loads that page, and later ticks only keep counting.
    ''' </summary>
    Private Sub Reclama_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reclama.Tick
        id_reclama += 1
        If id_reclama < 11 Then
            contor.Text = id_reclama
            Dim target As String = "http://ads.example/reclame_remote/get_reclama.php?id_reclama=" & id_reclama

            WebBrowser.Navigate(target)
            ' Update only repaints the control; navigation continues asynchronously.
            WebBrowser.Update()
        End If
    End Sub

    ''' <summary>
    ''' A double-click on Label7 shows the contor label with the current page number.
    ''' </summary>
    Private Sub Label7_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.DoubleClick
        contor.Visible = True
    End Sub
End Class
