Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports Xunit

<Collection("Program")>
Public Class StartTests
    <Fact>
    Public Sub TheProgramOpensMainWithItsMenusTabsAndImages()
        ' Built without calling Run, so no message loop starts; only the main form gets created.
        Dim application As New WindowsApplication1.My.MyApplication()
        ' OnCreateMainForm is protected and assigns MainForm, so reflection calls it directly.
        application.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(application, Nothing)
        ' MainForm is not public on WindowsFormsApplicationBase, so it is read by reflection;
        ' Using disposes the form at the end.
        Using main As WindowsApplication1.Main = GetType(WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(application)
            Assert.Equal({main.SettingsToolStripMenuItem, main.HelpToolStripMenuItem}, main.MainMenu.Items.Cast(Of Object)())
            ' Order matters, including where the three separators sit between the groups of items.
            Assert.Equal({main.AlwaysOnTopToolStripMenuItem, main.MinimizeToolStripMenuItem, main.ToolStripSeparator1, main.LogToolStripMenuItem, main.ToolStripSeparator2, main.ResetRenewYourIpToolStripMenuItem, main.ClearDnsCacheToolStripMenuItem, main.ToolStripSeparator3, main.ExitToolStripMenuItem}, main.SettingsToolStripMenuItem.DropDownItems.Cast(Of Object)())
            Assert.Equal({main.AboutToolStripMenuItem, main.LicenceToolStripMenuItem}, main.HelpToolStripMenuItem.DropDownItems.Cast(Of Object)())
            Assert.Equal({main.TabPage1, main.TabPage2}, main.TabControl.TabPages.Cast(Of Object)())
            Assert.Equal(135, main.ImageList.Images.Count)
            ' Both must hold right after construction, without the form ever being shown.
            Assert.True(main.NotifyIcon.Visible AndAlso main.Timer.Enabled)
            Assert.NotNull(main.NotifyIcon.Icon)
        End Using
    End Sub
End Class
