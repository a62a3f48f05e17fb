Imports AlviMex

''' <summary>
''' Drives the calendar controls through their click handlers on a shown form and checks the events
''' and state they leave behind.
''' </summary>
Public Class CalendarTests
    Private Shared Sub Click(ByVal target As Control)
        ' Calls the protected Control.OnClick by reflection, which raises Click as a user click
        ' would, without any mouse input.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub DayClickRaisesCalendarDayClickWithThatPanel()
        Using form As New Form(), cal As New AICalendar()
            form.Controls.Add(cal)
            form.Show()
            cal.SetDisplayDate(2026, 3)
            Pump()
            Dim panel As AIDayPanel = cal.GetPanel(New DateTime(2026, 3, 10))
            Assert.Equal("10", panel.Title)
            Dim clicked As AIDayPanel = Nothing
            AddHandler cal.CalendarDayClick, Sub(s, e, args) clicked = args.DayPanel
            ' Clicking the panel's first child control must report the panel itself and make it
            ' the selected panel.
            Click(panel.Controls(0))
            Assert.Same(panel, clicked)
            Assert.Same(panel, cal.SelectedDayPanel)
        End Using
    End Sub

    <Fact>
    Public Sub NextAndPriorMonthButtonsMoveTheMonthAcrossTheYear()
        Using form As New Form(), cal As New AICalendar()
            form.Controls.Add(cal)
            form.Show()
            cal.SetDisplayDate(2026, 12)
            Dim changes As Integer = 0
            AddHandler cal.CalendarMonthChange, Sub(s, e) changes += 1
            Click(cal.Controls.Find("btnNextMonth", True)(0))
            Assert.Equal(1, cal.CurrentMonth)
            Assert.Equal(2027, cal.CurrentYear)
            Click(cal.Controls.Find("btnPriorMonth", True)(0))
            Assert.Equal(12, cal.CurrentMonth)
            Assert.Equal(2026, cal.CurrentYear)
            ' Each button click counts as one month change, so the two clicks give 2.
            Assert.Equal(2, changes)
            ' After moving back a month, December's panels can be found again by date.
            Assert.Equal("10", cal.GetPanel(New DateTime(2026, 12, 10)).Title)
        End Using
    End Sub

    <Fact>
    Public Sub ADayImageIsDrawnWithoutItsTransparentColour()
        Using form As New Form(), panel As New AIDayPanel(), image As New Drawing.Bitmap(2, 1)
            image.SetPixel(0, 0, Drawing.Color.White)
            image.SetPixel(1, 0, Drawing.Color.Red)
            panel.Image = image
            panel.ImageTransparentColor = Drawing.Color.Red
            form.Controls.Add(panel)
            form.Show()
            panel.Refresh()
            ' Painting must change the bitmap itself: the white pixel stays opaque, and the red
            ' one, the transparent colour, gets alpha 0.
            Assert.Equal(255, CInt(image.GetPixel(0, 0).A))
            Assert.Equal(0, CInt(image.GetPixel(1, 0).A))
        End Using
    End Sub
End Class
