''' <summary>
''' Shows the main window without a module and checks its time-axis labels read 5s and 50s.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowLoadsWithTheTimeAxisOfTheDefaultPeriod()
        Dim form As New iCP12_DAQ.main()
        form.Show()
        Application.DoEvents()
        Assert.Equal("5s", form.lblSec1.Text)
        Assert.Equal("50s", form.lblSec10.Text)
        form.Hide()
    End Sub

End Class
