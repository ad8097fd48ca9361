Imports System.IO
Imports System.Threading

''' <summary>
''' The File Management and About tabs: the log file, Config.c and the firmware folder.
''' </summary>
Public Class FileTests
    Implements IDisposable

    Private ReadOnly Form As galdanor.Main = galdanor.My.MyProject.Forms.Main
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Form.Show()
        ' The constructor shows the form and selects TabPage3 before each test acts, so the tab's
        ' controls are live while timers run.
        Form.TabControl1.SelectedTab = Form.TabPage3
    End Sub

    ''' <summary>
    ''' The folder is deleted with everything in it, including the log file and Config.c that the
    ''' tests make the program write there.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Messages are pumped rather than slept through, so the form's timers keep ticking during the
    ''' wait. Pump's default 20 s limit caps any single wait.
    ''' </summary>
    Private Sub Wait(ByVal Seconds As Double)
        Dim Until = Now.AddSeconds(Seconds)
        Pump(Function() Now > Until)
    End Sub

    <Fact>
    Public Sub Logging_WritesHeaderAndReplyValuesEachSecond_AndOverloadLines()
        Dim LogFile = Path.Combine(Folder, "MIDAFEN-00120 Log File.txt")
        ' One log line for the reply to default settings with charging off: the same four texts
        ' the labels show, with two tabs between columns.
        Dim Values = "16.7" & vbTab & vbTab & "0" & vbTab & vbTab & "13.8" & vbTab & vbTab & "0" & vbCrLf
        Using Line As New SerialLine()
            ' The folder dialog is modal, so PerformClick returns only after it closes. The
            ' answering timer must therefore be set up before the click and ticks inside the
            ' dialog's loop.
            AnswerDialogs(Choose(Folder))
            Form.File_Path_Button.PerformClick()
            Assert.Equal(Folder, Form.File_Path_TextBox.Text)
            Report(Form, Line.Program_Port)
            ' The first frame shows that polling has begun, so logging has values to write.
            Pump(Function() Line.Frames.Count = 1)
            Form.Log_Button.PerformClick()
            Wait(2.5)
            ' The stand-in answers a load on its 3 A limit with overload (and, charging off,
            ' under-voltage).
            Form.LoadCheckBox.Checked = True
            Form.Load_Limit_ComboBox.SelectedIndex = 0
            ' The next frame is awaited so that a reply to the new settings arrives. The following
            ' wait gives logging time to record it.
            Dim Target = Line.Frames.Count + 1
            Pump(Function() Line.Frames.Count = Target)
            Wait(1.5)
            ' Each line is on the disk while logging goes on, as when the window is closed.
            Using Reader As New StreamReader(New FileStream(LogFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                Assert.EndsWith(Values, Reader.ReadToEnd())
            End Using
            Form.Log_Button.PerformClick()
        End Using
        Dim Log = File.ReadAllText(LogFile)
        Assert.StartsWith("Date :  ", Log)
        Assert.Contains("Time" & vbTab & vbTab & "Panel_Voltage" & vbTab & "Panel_Current" & vbTab & "Battery_Voltage" & vbTab & "Battery_Current" & vbCrLf, Log)
        Dim Overload = Log.IndexOf("Overload detected !" & vbCrLf & vbCrLf & "----")
        ' The range 0 to Overload requires a values line before the overload message. If the
        ' message is missing, IndexOf gives -1 and the range 0..-1 fails.
        Assert.InRange(Log.IndexOf(Values), 0, Overload)
        Assert.Contains("Battery Under Voltage detected !" & vbCrLf, Log)
        Assert.EndsWith(Values, Log)
        Assert.Equal("Start Logging", Form.Log_Button.Text)
    End Sub

    <Fact>
    Public Sub ConfigFile_HoldsSettingsWithoutBoard_AndReplacesOnlyAfterOk()
        Dim Config = Path.Combine(Folder, "Config.c")
        File.WriteAllText(Config, "old")
        Form.Const_I_ComboBox.Text = "10"
        Form.Const_V_ComboBox.Text = "14.4"
        Form.Float_V_ComboBox.Text = "13.6"
        Form.Load_Limit_ComboBox.SelectedIndex = 3
        ' Cancelling the folder choice, after declining the replace, writes nothing.
        Dim Cancelled = AnswerDialogs(Choose(Folder), Press("Cancel"), Press("Cancel"))
        Form.Config_Button.PerformClick()
        Assert.Equal(3, Cancelled())
        Assert.Equal("old", File.ReadAllText(Config))
        Assert.False(Form.config_status_label.Visible)
        Dim AtCancel As String = Nothing
        ' Four dialogs are answered, the last being OK on the replace prompt. At the second folder
        ' dialog the file is read first, to show it still holds "old" until OK.
        Dim Answered = AnswerDialogs(Choose(Folder), Press("Cancel"),
                                     Sub(Dialog)
                                         AtCancel = File.ReadAllText(Config)
                                         Choose(Folder)(Dialog)
                                     End Sub, Press("OK"))
        Form.Config_Button.PerformClick()
        Assert.Equal(4, Answered())
        Assert.Equal("old", AtCancel)
        Dim Text = File.ReadAllText(Config)
        Assert.StartsWith(galdanor.My.Resources.Config_Template, Text)
        Assert.Contains("CC_LIMIT =  210;", Text)
        Assert.Contains("CC_TO_CV_LIMIT = 308;", Text)
        Assert.Contains("FLOAT_VOLTAGE =  291;", Text)
        Assert.Contains("Load_I_Limit = 3;", Text)
        ' The C compiler is run with -fsyntax-only, so the file only has to parse, and the
        ' assertion needs the compiler on PATH.
        Dim Gcc = Process.Start(New ProcessStartInfo("gcc", "-fsyntax-only -x c """ & Config & """") With {.UseShellExecute = False})
        Gcc.WaitForExit()
        Assert.Equal(0, Gcc.ExitCode)
    End Sub

    <Fact>
    Public Sub FirmwareSourceText_RunsExplorerOnFirmwareFolder()
        ' An explorer.exe of the test's own, first on PATH, records the folder it is given.
        File.WriteAllText(Path.Combine(Folder, "explorer.exe"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > """ & Folder & "/asked""" & vbLf)
        ' The script is made executable so the program can start it.
        Process.Start("chmod", "+x """ & Path.Combine(Folder, "explorer.exe") & """").WaitForExit()
        Dim Saved = Environment.GetEnvironmentVariable("PATH")
        ' Prepending the folder puts the script ahead of anything else on PATH. The Finally block
        ' restores PATH even if the click or the wait fails.
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & Saved)
        Try
            ' Control.OnClick is protected, so it is raised through reflection to fire
            ' SourceText's Click handler.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(Form.SourceText, {EventArgs.Empty})
            Pump(Function() File.Exists(Path.Combine(Folder, "asked")), 5)
            ' Shell redirection creates the file before printf writes to it, so a short sleep lets
            ' the path land.
            Thread.Sleep(200)
        Finally
            Environment.SetEnvironmentVariable("PATH", Saved)
        End Try
        Assert.Equal(Environment.CurrentDirectory & "\MIDAFEN-00120_Firmware", File.ReadAllText(Path.Combine(Folder, "asked")))
    End Sub
End Class
