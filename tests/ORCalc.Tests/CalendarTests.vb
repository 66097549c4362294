Imports CustContLib

Public Class CalendarTests
    ''' <summary>A pick writes the date into the box and raises it; Cancel leaves the box as it was.</summary>
    <Fact>
    Public Sub PickWritesTheBoxAndCancelLeavesIt()
        Using f As New Form
            Dim mtb As New MaskedTextBox With {.Mask = "00/00/0000"}
            Dim cal As New CalendarPopUP
            f.Controls.AddRange({mtb, cal})
            f.Show()
            Dim got As New List(Of Object())
            AddHandler cal.DateSelected, Sub(m, s, e, c) got.Add({m, s, e, c})
            cal.SetCalendar(mtb, #3/1/2023#, "Start")

            ' The opening month's days follow the last days of February, from Monday 27th.
            Dim day15 As Button = cal.Controls.Find("Day" & 16, True)(0)
            Assert.Equal("15", day15.Text)
            day15.PerformClick()
            Assert.Equal("15/03/2023", mtb.Text)
            Assert.Same(mtb, got(0)(0))
            Assert.Equal(#3/15/2023#, got(0)(1))
            Assert.False(got(0)(3))

            mtb.Text = "01/01/2020"
            CType(cal.Controls.Find("Button_Cancel", True)(0), Button).PerformClick()
            Assert.Equal("01/01/2020", mtb.Text)
            Assert.True(got(1)(3))
        End Using
    End Sub
End Class
