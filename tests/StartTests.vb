''' <summary>
''' Checks the main window's state as soon as it is shown: visible, listing exactly as many ports as
''' the machine reports and at least one, with a gray connection lamp, images on both buttons and
''' six images in its list.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithThePortListFilled()
        FormRun.WithForm(
            Sub(form)
                Assert.True(form.Visible)
                Assert.Equal(New Microsoft.VisualBasic.Devices.Computer().Ports.SerialPortNames.Count, form.COMPortsBox.Items.Count)
                Assert.NotEmpty(form.COMPortsBox.Items)
                Assert.Equal(Color.Gray, form.ConnLamp.BackColor)
                Assert.NotNull(form.btnF.Image)
                Assert.NotNull(form.btnS.Image)
                Assert.Equal(6, form.ImageList1.Images.Count)
            End Sub)
    End Sub

End Class
