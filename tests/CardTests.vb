Imports System.IO
Imports System.Reflection
Imports UberoidTool

''' <summary>
''' A card is a folder named E: in a temporary working directory, put into DriveList1 as E:\ (no
''' drive is ever listed as removable under Mono on Linux). The program's folder, where the
''' firmware lies, is another folder beside it. stubs/ is on PATH for format.com.
''' </summary>
Public Class CardTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new CardTests instance for each Fact, so every test gets its own form,
    ''' random working folder and card, and Dispose tears them down afterwards.
    ''' </summary>
    Private ReadOnly form As New Main()
    Private ReadOnly directoryBefore As String = Environment.CurrentDirectory
    Private ReadOnly work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly card As String = Path.Combine(work, "E:")
    Private ReadOnly program As String = Path.Combine(work, "program")

    Public Sub New()
        ' CreateDirectory makes the work folder along with card, and work must exist before the
        ' next line can make it the current directory.
        Directory.CreateDirectory(card)
        Environment.CurrentDirectory = work
        form.Show()
        ' Under the test host, Application.StartupPath is the test platform's folder.
        GetType(Main).GetField("AppPath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, program & "\")
        ' The update prompt at start is UpdateCheckTests' part.
        form.OnStart.Enabled = False
        ' The entry is added and but_s1 enabled by hand because StartTests shows that a refresh
        ' finds no removable drive here, which empties the list and disables but_s1.
        form.DriveList1.Items.Add("E:\")
        form.DriveList1.SelectedIndex = 0
        form.but_s1.Enabled = True
    End Sub

    ''' <summary>
    ''' The current directory is moved back out of work before the tree is deleted, and Delete with
    ''' True removes the card and program folders with all their contents.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Environment.CurrentDirectory = directoryBefore
        Directory.Delete(work, True)
    End Sub

    ''' <summary>
    ''' The name may hold forward slashes, such as "FirmwareInstall/uzImage.bin", and Combine places
    ''' it under the card folder.
    ''' </summary>
    Private Function OnCard(ByVal name As String) As String
        Return File.ReadAllText(Path.Combine(card, name))
    End Function

    ''' <summary>
    ''' The resources are stored as byte arrays and decoded as UTF-8 so they can be compared as text
    ''' with the card's files; a missing name gives Nothing and GetString then throws.
    ''' </summary>
    Private Function Embedded(ByVal name As String) As String
        Dim rm As New Resources.ResourceManager("UberoidTool.Resources", GetType(Main).Assembly)
        Return Text.Encoding.UTF8.GetString(DirectCast(rm.GetObject(name), Byte()))
    End Function

    ''' <summary>
    ''' Each firmware file gets distinct text, so the assertions can tell a copied file from an
    ''' embedded script and the backup from the replacement.
    ''' </summary>
    Private Sub MakeFirmware()
        Directory.CreateDirectory(Path.Combine(program, "firmwareinstall", "env"))
        File.WriteAllText(Path.Combine(program, "firmwareinstall", "autorun.sh"), "original autorun")
        File.WriteAllText(Path.Combine(program, "firmwareinstall", "uzImage.bin"), "kernel")
    End Sub

    <Fact>
    Public Sub Format_YesYes_EmptiesCardAndEnablesTransfer()
        File.WriteAllText(Path.Combine(card, "old.txt"), "old")
        ' The answers are queued before the click because the click runs the modal boxes and does
        ' not return until the timer has answered them.
        Answer("Yes", "Yes")
        form.but_s1.PerformClick()
        Assert.Empty(Directory.GetFileSystemEntries(card))
        Assert.True(form.but_s4.Enabled)
        Assert.True(form.s1_ok.Visible)
    End Sub

    <Fact>
    Public Sub Format_NoAtFirstPrompt_LeavesCardAndEnablesTransfer()
        File.WriteAllText(Path.Combine(card, "old.txt"), "old")
        ' With "No" at the first prompt, only one box is shown, and the old file survives.
        Dim prompts = Answer("No")
        form.but_s1.PerformClick()
        Assert.Equal(1, prompts.Count)
        Assert.Equal("old", OnCard("old.txt"))
        Assert.True(form.but_s4.Enabled)
    End Sub

    <Fact>
    Public Sub Transfer_CopiesFirmwareKeepsBackupAndWritesEmbeddedScripts()
        MakeFirmware()
        Dim prompts = Answer("OK")
        ' Handle is used because but_s4 starts disabled, and PerformClick raises no Click on a
        ' disabled button.
        Handle(form, "but_s4_Click")
        Assert.StartsWith("*  Uberoid completed successfully !", prompts.Single())
        Assert.Equal("kernel", OnCard("FirmwareInstall/uzImage.bin"))
        ' The firmware's own autorun.sh is kept as autorun_org.sh, while autorun.sh on the card is
        ' replaced by the embedded script.
        Assert.Equal("original autorun", OnCard("FirmwareInstall/autorun_org.sh"))
        Assert.Equal(Embedded("autorun"), OnCard("FirmwareInstall/autorun.sh"))
        Assert.Equal(Embedded("init_env_uboot"), OnCard("FirmwareInstall/env/init_env_uboot"))
        Assert.Equal(Embedded("wmt_scriptcmd_1"), OnCard("wmt_scriptcmd"))
        Assert.Equal(Embedded("wmt_scriptcmd_2"), OnCard("wmt_scriptcmd_2"))
        Assert.False(form.but_s4.Enabled)
        Assert.True(form.wait_s5.Visible)
    End Sub

    <Fact>
    Public Sub Transfer_WithNoFirmwareFolder_ReportsItAndWritesNothing()
        ' With no answers queued, every box is recorded and closed, and exactly these two boxes
        ' appear in this order.
        Dim prompts = Answer()
        Handle(form, "but_s4_Click")
        Assert.Equal({"Folder 'firmwareinstall' not found !", "Error copying Uberoid !"}, prompts)
        Assert.Empty(Directory.GetFileSystemEntries(card))
    End Sub

    <Fact>
    Public Sub Transfer_Again_OkOverwritesKeepingBackup_CancelReportsError()
        MakeFirmware()
        Answer("OK")
        Handle(form, "but_s4_Click")
        ' The second run meets an existing FirmwareInstall, so there are two boxes: the overwrite
        ' warning, then success.
        Dim prompts = Answer("OK", "OK")
        Handle(form, "but_s4_Click")
        Assert.Contains("FirmwareInstall already exists.", prompts(0))
        Assert.StartsWith("*  Uberoid completed successfully !", prompts(1))
        ' The backup still holds the firmware's text after the overwrite, not the embedded autorun
        ' from the first run.
        Assert.Equal("original autorun", OnCard("FirmwareInstall/autorun_org.sh"))
        prompts = Answer("Cancel")
        Handle(form, "but_s4_Click")
        Assert.Equal("Error copying Uberoid !", prompts.Last())
    End Sub

End Class
