''' <summary>
''' Exit (TSP_EXITAPP) ends the whole process, so the test runs the main window in a process of
''' its own: this assembly started as a program.
''' </summary>
Public Class ExitTest
    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Arrows.Tests.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(start)
            Dim output As String = p.StandardOutput.ReadToEnd()
            Assert.True(p.WaitForExit(60000))
            Assert.Equal("exit clicked" & Environment.NewLine, output)
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    ''' <summary>Opens the main window through the licence check and clicks Exit.</summary>
    Public Shared Sub Main()
        UI.Run(Sub()
                   Dim main As frmArrows = UI.Main()
                   Console.WriteLine("exit clicked")
                   Console.Out.Flush()
                   main.TSP_EXITAPP.PerformClick()
                   Console.WriteLine("still running")
               End Sub)
    End Sub
End Class
