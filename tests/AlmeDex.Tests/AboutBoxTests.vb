''' <summary>
''' Checks that the About item opens the About box modally with its labels taken from the assembly
''' information, and that OK closes it and leaves a main window that still recomposes its telegram.
''' </summary>
Public Class AboutBoxTests

    <Fact>
    Public Sub AboutOpensTheModalAboutBoxAndOkClosesIt()
        Using bench As New Bench(withDevice:=False), closer As New Timer With {.Interval = 100}
            Dim shown As String = Nothing
            ' The tick runs inside the modal loop that PerformClick enters, so it reads the box
            ' once while shown is still Nothing and then closes it; without it the click would
            ' never return.
            AddHandler closer.Tick, Sub()
                                        Dim box As AboutBox = Application.OpenForms.OfType(Of AboutBox)().FirstOrDefault()
                                        If box IsNot Nothing AndAlso box.Visible AndAlso shown Is Nothing Then
                                            shown = box.Text & "|" & box.LblTitle.Text & "|" & box.LblVersion.Text & "|" & box.LblDescription.Text
                                            box.BtnOk.PerformClick()
                                        End If
                                    End Sub
            closer.Start()
            bench.Form.TspAbout.PerformClick()
            Assert.Equal("About AlmeDex|AlmeDex|Version 1.0.0.0|Serial tester", shown)
            Assert.Empty(Application.OpenForms.OfType(Of AboutBox)())
            bench.Form.NudTxAddress.Value = 1
            Assert.Equal("02-41-80-C3", bench.Form.TxtTxTelegram.Text)
        End Using
    End Sub

End Class
