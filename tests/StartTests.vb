Imports System.Reflection
Imports UberoidTool

Public Class StartTests
    Implements IDisposable

    Private ReadOnly form As Main

    ''' <summary>Creates and shows the main form as the program's start does.</summary>
    Public Sub New()
        ' OnCreateMainForm is Protected, so reflection runs it as the application framework would,
        ' and it sets the main form from the My.Forms.Main default instance that the next line
        ' reads.
        Dim app As New Global.UberoidTool.My.MyApplication()
        GetType(Global.UberoidTool.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        form = Global.UberoidTool.My.MyProject.Forms.Main
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' After the default instance is disposed, My.Forms builds a fresh Main on its next access,
        ' so each test starts with a new form.
        form.Dispose()
    End Sub

    <Fact>
    Public Sub Start_LoadsArtAndStartsStepOneAndTimers()
        Assert.NotNull(form.s1.Image)
        Assert.NotNull(form.PictureBox2.Image)
        Assert.NotNull(form.Icon)
        Assert.True(form.s1.Visible)
        Assert.True(form.OnStart.Enabled)
        Assert.True(form.Reclama.Enabled)
    End Sub

    <Fact>
    Public Sub Refresh_WithNoRemovableDrive_EmptiesListAndDisablesApply()
        form.DriveList1.Items.Add("E:\")
        form.but_s1.Enabled = True
        form.RefreshUSB1.PerformClick()
        Assert.Empty(form.DriveList1.Items)
        Assert.False(form.but_s1.Enabled)
    End Sub

    <Fact>
    Public Sub AdPanel_CountsTwoToTenThenStays_AndLabel7ShowsCounter()
        Dim shown As New List(Of String)
        ' Eleven ticks move the counter from 2 up to 10 in nine ticks, and the last two ticks
        ' leave it at 10.
        For tick As Integer = 1 To 11
            Handle(form, "Reclama_Tick")
            shown.Add(form.contor.Text)
        Next
        Assert.Equal({"2", "3", "4", "5", "6", "7", "8", "9", "10", "10", "10"}, shown)
        ' The counter stays hidden until Label7 is double-clicked.
        Assert.False(form.contor.Visible)
        Handle(form, "Label7_DoubleClick")
        Assert.True(form.contor.Visible)
    End Sub

End Class
