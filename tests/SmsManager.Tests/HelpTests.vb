Imports System.IO
Imports BRIREVIA.UI.ControlLibrary
Imports SmsManager

Public Class HelpTests
    Inherits UiTest

    <Fact>
    Public Sub HelpBar_HandsTheScreensPageToTheHelpViewer()
        ' The program starts in its own folder, where the build puts the help pages.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim forms As Form() = {New Frm_SMS_Template_Group, New Frm_SMS_Setting(Nothing), New Frm_SMS_Send}
        For Each frm In forms
            Dim page = Find(Of Help)(frm, "Help1").HelpFile
            Assert.True(File.Exists(page), page)
        Next
        forms(1).Dispose()
        forms(2).Dispose()

        ' A viewer that records the page it is given.
        Dim record = Path.GetTempFileName()
        Dim viewer = Path.Combine(Path.GetTempPath(), "help-viewer-" & Guid.NewGuid().ToString("N"))
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & record & "'" & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)

        Using frm = forms(0)
            frm.Show()
            Raise(Find(Of Help)(frm, "Help1").Controls(0), "OnClick", EventArgs.Empty)
        End Using
        Dim deadline = Now.AddSeconds(10)
        While File.ReadAllText(record) = "" AndAlso Now < deadline
            Threading.Thread.Sleep(100)
        End While
        Assert.Equal("SMSTemplateListHelp.htm", File.ReadAllText(record).Trim())
    End Sub

End Class
