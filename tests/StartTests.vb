Imports System.Globalization
Imports System.Threading

Public Class StartTests

    <Fact>
    Public Sub MainWindowAppearsAfterItsTimerWithTheVersion()
        Using ui As New UI
            Dim f As New frmMain
            f.Show()
            Assert.Equal("Version 1.1.0.0 Update : R110212 | Direktorat Jenderal Pajak", f.StatusStrip1.Items(0).Text)
            ' Pumps the message loop for up to six seconds until the form reports itself visible.
            Assert.True(UI.WaitFor(Function() f.Visible, 6000))
            Assert.True(f.KoneksiDatabaseToolStripMenuItem.Enabled)
            Assert.False(f.InputDataToolStripMenuItem.Enabled)
            ' UI records the text of every modal message box it answers, so an empty list means
            ' none appeared during startup.
            Assert.Empty(ui.Messages)
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub OtherDateFormatIsRefused()
        Dim saved = Thread.CurrentThread.CurrentCulture
        ' Forces en-US so the system date format differs from what the form accepts; the saved
        ' culture goes back in Finally.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Try
            Using ui As New UI
                Dim f As New frmMain
                f.Show()
                ' First waits for a message box or disposal. The second wait then gives the
                ' answered box time to let the form close.
                Assert.True(UI.WaitFor(Function() f.IsDisposed OrElse ui.Messages.Count > 0, 6000))
                Assert.True(UI.WaitFor(Function() f.IsDisposed))
                Assert.StartsWith("Format tanggal pada sistem tidak sesuai.", ui.Messages(0))
            End Using
        Finally
            ' Takes the quit message that Application.Exit left, so the next dialog stays open.
            Application.DoEvents()
            Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub
End Class
