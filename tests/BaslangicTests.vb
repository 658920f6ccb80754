''' <summary>
''' The program's start as a user starts it, in a process of its own with an empty registry: the
''' login screen loads its lists from BUSINESS, then the licence check, which no key passes,
''' stops at the licence dialog, and Vazgeç there ends the program.
''' </summary>
<TestFixture>
Public Class BaslangicTests

    Private Shared Function Xdotool(ByVal args As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim cikti As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return cikti.Trim()
        End Using
    End Function

    <Test>
    Public Sub LisanssizBaslangicLisansEkranindaDururVeVazgecProgramiBitirir()
        Dim ev As String = IO.Path.Combine(IO.Path.GetTempPath(), "galronex-" & Guid.NewGuid().ToString("N"))
        Dim bilgi As New ProcessStartInfo("mono", "GalroNex.exe") With {.WorkingDirectory = TestContext.CurrentContext.TestDirectory, .UseShellExecute = False}
        bilgi.EnvironmentVariables("HOME") = ev
        bilgi.EnvironmentVariables("MONO_REGISTRY_PATH") = IO.Path.Combine(ev, "machine")
        Using p As Process = Process.Start(bilgi)
            Try
                Dim pencere As String = ""
                Dim son As Date = Now.AddSeconds(60)
                Do While pencere = "" AndAlso Now < son AndAlso Not p.HasExited
                    Threading.Thread.Sleep(500)
                    pencere = Xdotool("search --name ^Lisans$")
                Loop
                Assert.IsNotEmpty(pencere, "the licence dialog did not open")
                ' Vazgeç: the button at (124, 144), 108 x 28, of frm_License.
                Xdotool("mousemove --window " & pencere.Split(CChar(vbLf))(0) & " 178 158 click 1")
                Assert.IsTrue(p.WaitForExit(20000), "the program went on after Vazgeç")
                Assert.AreEqual(0, p.ExitCode)
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub
End Class
