''' <summary>
''' The short example of Space Checker's bar-chart control: a form holding UserControl1 with two
''' items; a click on the control adds one.
''' </summary>
Module Example

    Sub Main()
        Dim chart As New SpaceChecker.UserControl1 With {.Dock = DockStyle.Fill}
        chart.DataItems.Add("/data/photos", 0.6, 60)
        chart.DataItems.Add("/data/music", 0.25, 25)
        Dim host As New Form With {.Text = "UserControl1", .ClientSize = New Size(490, 170)}
        host.Controls.Add(chart)
        Application.Run(host)
    End Sub

End Module
