''' <summary>
''' Drives the main form over Beispiel's sample install: reading Configure.exe's file version and
''' finding the aircraft when it loads, the Exit button, and picking a setup file through the open
''' dialog, where Cancel must keep the earlier choice.
''' </summary>
Public Class TelvoRiarTests

    <Fact>
    Public Sub Start_ShowsConfigureVersionAndFindsAircraft()
        Anlegen()
        ' Reset first, so the assertion below proves that this load set it.
        HasAircraft = False
        Using oForm = Zeigen()
            Assert.Equal("Evnolia Updater v1.04", oForm.Text)
            Assert.Equal("1.0.3.0", oForm.TextBox1.Text)
            Assert.True(HasAircraft)
        End Using
        ' A FMGSFolder that does not exist still shows the window, with the box empty to fill in.
        Directory.Delete(Anlegen() & "/FMGS", True)
        NewVersion = ""
        Using oForm = Zeigen()
            Assert.Equal("", oForm.TextBox1.Text)
            Assert.True(oForm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheForm()
        Anlegen()
        Dim oForm = Zeigen()
        oForm.Button4.PerformClick()
        Assert.True(oForm.IsDisposed)
    End Sub

    <Fact>
    Public Sub SelectSetup_ShowsTheChosenFileAndCancelKeepsIt()
        Dim sSetup As String = Anlegen() & "/Setup/Setup.exe"
        Using oForm = Zeigen()
            Beantworten(Sub() oForm.Button2.PerformClick(),
                        Sub(oDialog)
                            ' The dialog's file name box is the combo box that starts empty.
                            Alle(oDialog).OfType(Of ComboBox).First(Function(c) c.Text = "").Text = sSetup
                            Klick("Open")(oDialog)
                        End Sub)
            Assert.Equal(sSetup, oForm.Label2.Text)
            ' Picking a file enables Button3, the button the update tests press.
            Assert.True(oForm.Button3.Enabled)
            Beantworten(Sub() oForm.Button2.PerformClick(), Klick("Cancel"))
            Assert.Equal(sSetup, oForm.Label2.Text)
        End Using
    End Sub
End Class
