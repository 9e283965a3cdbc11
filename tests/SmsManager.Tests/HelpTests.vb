Imports System.IO
Imports BRIREVIA.UI.ControlLibrary
Imports SmsManager

''' <summary>
''' Each screen's Help bar must hand its own help file path to the external viewer.
''' </summary>
Public Class HelpTests
    Inherits UiTest

    <Fact>
    Public Sub HelpBar_HandsTheScreensPageToTheHelpViewer()
        ' The program starts in its own folder, where the build puts the help pages.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' A viewer that records the page it is given.
        Dim record = Path.GetTempFileName()
        ' A uniquely named script that writes its first argument into the record file.
        Dim viewer = Path.Combine(Path.GetTempPath(), "help-viewer-" & Guid.NewGuid().ToString("N"))
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & record & "'" & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        ' Points the help launch at the script; the last assertion holds only if the click passes
        ' the page path as the first argument.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)

        For Each frm As Form In {New Frm_SMS_Template_Group, New Frm_SMS_Setting(Nothing), New Frm_SMS_Send}
            Using frm
                Dim help = Find(Of Help)(frm, "Help1")
                Assert.True(File.Exists(help.HelpFile), help.HelpFile)
                ' Emptied before each click so the wait sees only this screen's page.
                File.WriteAllText(record, "")
                Raise(help.Controls(0), "OnClick", EventArgs.Empty)
                Dim deadline = Now.AddSeconds(10)
                ' The viewer runs as its own process, so the record is polled every 100 ms for up
                ' to 10 seconds.
                While File.ReadAllText(record) = "" AndAlso Now < deadline
                    Threading.Thread.Sleep(100)
                End While
                Assert.Equal(help.HelpFile, File.ReadAllText(record).Trim())
            End Using
        Next
    End Sub

End Class
