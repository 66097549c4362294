Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports CustContLib

''' <summary>
''' These tests drive the custom controls through their public members and, through Fire, their
''' protected handlers, so Windows messages are not needed.
''' </summary>
Public Class CustContLibTests
    Public Sub New()
        ' Fixing en-GB makes the thousands separators and the dd/MM/yyyy dates asserted below
        ' independent of the machine's culture.
        CultureInfo.CurrentCulture = New CultureInfo("en-GB")
    End Sub

    ''' <summary>Calls a control's protected On... (or WndProc) method, as Windows would.</summary>
    Private Shared Sub Fire(target As Object, method As String, ParamArray args() As Object)
        ' The method is looked up on the runtime type with NonPublic and Instance flags, so
        ' protected overrides in the control's own class are the ones invoked.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Sub

    ''' <summary>Handlers that note each event by name, checking it comes from the control itself.</summary>
    Private Shared Function Logger(control As Object, got As List(Of String)) As Func(Of String, EventHandler)
        ' Each call returns a handler for one event name. It asserts that the sender is the
        ' control itself, then appends the name, so whole sequences of events can be compared in
        ' order.
        Return Function(name) Sub(s, e)
                                  Assert.Same(control, s)
                                  got.Add(name)
                              End Sub
    End Function

    <Fact>
    Public Sub KeyPressRefusesAndAllowsByTheRules()
        ' text, caret, key, isInt, AllowNegative, refused
        Dim cases As Object()() = {
            New Object() {"12", 2, "3"c, True, False, False},
            New Object() {"2147483647", 10, "0"c, True, False, True},
            New Object() {"1.2", 3, "5"c, False, False, False},
            New Object() {"12", 2, "a"c, False, False, True},
            New Object() {"12", 2, ChrW(8), False, False, False},
            New Object() {"12", 2, "."c, False, False, False},
            New Object() {"1.2", 3, "."c, False, False, True},
            New Object() {"", 0, "."c, False, False, True},
            New Object() {"12", 2, "."c, True, False, True},
            New Object() {"5", 0, "-"c, False, True, False},
            New Object() {"5", 1, "-"c, False, True, True},
            New Object() {"-5", 0, "-"c, False, True, True},
            New Object() {"5", 0, "-"c, False, False, True}}
        ' Each row gives the text, caret, key, integer flag, negative flag and whether the key is
        ' refused. Backspace is always let through. 2147483647 followed by 0 would overflow Int32
        ' and is refused. A decimal point is refused when one is already present, when the box is
        ' empty, or when the box is integer-only. A minus sign passes only at caret 0, only once,
        ' and only when negatives are allowed.
        For Each c In cases
            Using tb As New TextBox With {.Text = c(0)}
                ' The caret position matters because the sign and overflow rules depend on where
                ' the character would go.
                tb.SelectionStart = c(1)
                Dim e As New KeyPressEventArgs(c(2))
                GeneralNumericTextboxKeyPress(tb, e, c(3), c(4))
                ' Handled set to True means the key was refused.
                Assert.True(c(5) = e.Handled, $"'{c(2)}' into '{c(0)}' at {c(1)}")
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Format2DFormatsNumbersAndTextBoxText()
        ' Values are rounded to two places with thousands separators, so 1234.567 becomes
        ' 1,234.57. Non-numeric text gives an empty string, and numeric text beyond Decimal's
        ' range gives err.
        Assert.Equal("1,234.50", Format2D(1234.5D))
        Assert.Equal("1,234.57", Format2D("1234.567"))
        Assert.Equal("", Format2D("abc"))
        ' Numeric text beyond Decimal's range.
        Assert.Equal("err", Format2D("1E30"))
    End Sub

    <Fact>
    Public Sub PasteDropsCommasAndRefusesWhatWouldNotParse()
        Using f As New Form
            Dim dec As New TextBox, int As New TextBox, neg As New TextBox
            f.Controls.AddRange({dec, int, neg})
            ' The form is shown so that each TextBox has a window handle to address the paste
            ' message to.
            f.Show()
            Dim paste = Function(tb As TextBox, nt As NumericTextbox, text As String) As String
                            Clipboard.SetText(text)
                            ' Message 770 is WM_PASTE. It goes to the NumericTextbox's own WndProc
                            ' with the TextBox's handle, as it would arrive from Windows.
                            Fire(nt, "WndProc", Message.Create(tb.Handle, 770, IntPtr.Zero, IntPtr.Zero))
                            Return tb.Text
                        End Function
            ' The extra constructor flags follow the key rules' order: the second makes the box
            ' integer-only, and the third also allows a minus sign.
            Dim ntDec As New NumericTextbox(dec), ntInt As New NumericTextbox(int, True), ntNeg As New NumericTextbox(neg, True, True)
            ' Selecting index 2 with length 1 covers the full stop. Pasting 3,4 with its comma
            ' dropped replaces it, giving 12 + 34 + 5 = 12345.
            dec.Text = "12.5" : dec.Select(2, 1)
            Assert.Equal("12345", paste(dec, ntDec, "3,4"))
            ' Text that would not parse is refused whole, and the box keeps 12345.
            Assert.Equal("12345", paste(dec, ntDec, "x"))
            ' A negative value is refused in a box that does not allow negatives, and 0 pasted
            ' into the empty box is refused too.
            dec.Text = "" : Assert.Equal("", paste(dec, ntDec, "-5"))
            Assert.Equal("", paste(dec, ntDec, "0"))
            ' A decimal value is refused by the integer-only box. The third box, which allows
            ' negatives, takes -5.
            Assert.Equal("", paste(int, ntInt, "1.5"))
            Assert.Equal("-5", paste(neg, ntNeg, "-5"))
        End Using
    End Sub

    <Fact>
    Public Sub CtrlVKeyPressGoesThroughThePasteCheck()
        ' A real key press from the X server, which Mono's TextBox pastes from without WM_PASTE.
        Using f As New Form
            Dim tb As New TextBox
            f.Controls.Add(tb)
            f.Show() : tb.Focus()
            Dim nt As New NumericTextbox(tb)
            Dim press = Function(text As String) As String
                            Clipboard.SetText(text)
                            ' xdotool sends a real Ctrl+V to the form's window and is waited for,
                            ' so the key event is queued before pumping starts.
                            Process.Start("xdotool", "windowfocus --sync " & f.Handle.ToInt64 & " key ctrl+v").WaitForExit()
                            ' Twenty rounds of DoEvents with 20 ms sleeps, about 400 ms in all,
                            ' let the queued key event be handled before the text is read.
                            For i = 1 To 20 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
                            Return tb.Text
                        End Function
            ' The comma is dropped as in the WM_PASTE path, and unparsable text leaves 1234 in
            ' place.
            Assert.Equal("1234", press("1,234"))
            Assert.Equal("1234", press("abc"))
        End Using
    End Sub

    <Fact>
    Public Sub StateButtonImageFollowsEnabled()
        Using b As New StateButton, img1 As New Bitmap(4, 4), img2 As New Bitmap(4, 4)
            b.DefaultImgage = img1 : b.DisabledImage = img2
            ' Setting Enabled alone swaps Image between the default and disabled pictures.
            b.Enabled = False
            Assert.Same(img2, b.Image)
            b.Enabled = True
            Assert.Same(img1, b.Image)
        End Using
    End Sub

    <Fact>
    Public Sub FuelEntryRaisesItsEventsAsItselfAndIsValidWhenComplete()
        Using f As New Form
            Dim fe As New FuelDataEntry
            f.Controls.Add(fe)
            f.Show()
            For Each c As Control In {fe.TextBox1, fe.ComboBox1, fe.Button_StartDate, fe.Button_EndDate, fe.MaskedTextBox1, fe.MaskedTextBox2}
                ' The parts are enabled here because PerformClick and user edits only reach a
                ' control's handlers when it is enabled.
                c.Enabled = True
            Next
            Dim got As New List(Of String), log = Logger(fe, got)
            AddHandler fe.Checkedchanged, log("Check") : AddHandler fe.MTB1Click, log("Start")
            AddHandler fe.MTB2Click, log("End") : AddHandler fe.TBTC, log("Amount")
            AddHandler fe.MTBTC, log("Date") : AddHandler fe.CBChange, log("Estimate")
            AddHandler fe.TBV, log("Validating")
            fe.CheckBox1.Checked = True
            fe.Button_StartDate.PerformClick() : fe.Button_EndDate.PerformClick()
            ' Each of the two date boxes raises Date, the amount raises Amount and the combo
            ' raises Estimate. Validating is fired directly through the protected handler.
            fe.MaskedTextBox1Text = "01/01/2023" : fe.MaskedTextBox2Text = "31/12/2023"
            fe.TextBoxText = "1234.5" : fe.DDBox1SelectedItem = "N"
            Fire(fe.TextBox1, "OnValidating", New CancelEventArgs)
            Assert.Equal({"Check", "Start", "End", "Date", "Date", "Amount", "Estimate", "Validating"}, got)
            Assert.True(fe.DataIsValid)

            ' The amount box takes the default key rules: no minus sign.
            Dim k As New KeyPressEventArgs("-"c)
            ' The amount box is built with the default key rules, so a minus sign is refused.
            Fire(fe.TextBox1, "OnKeyPress", k)
            Assert.True(k.Handled)

            ' Each missing or wrong part makes the entry invalid.
            For Each bad In {Sub() fe.MaskedTextBox1Text = "01/01/23", Sub() fe.MaskedTextBox1Text = "31/02/2023",
                             Sub() fe.MaskedTextBox2Text = Date.Today.AddDays(2).ToString("dd/MM/yyyy"),
                             Sub() fe.TextBoxText = " ", Sub() fe.ComboBox1.SelectedIndex = -1}
                ' Each bad edit is applied on its own and then undone, so every pass checks a
                ' single fault: a two-digit year, 31 February, an end date in the future, a blank
                ' amount, or no estimate selection.
                bad()
                Assert.False(fe.DataIsValid)
                fe.MaskedTextBox1Text = "01/01/2023" : fe.MaskedTextBox2Text = "31/12/2023"
                fe.TextBoxText = "1234.5" : fe.DDBox1SelectedItem = "N"
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OSREntryKeepsTheHeatPumpTypeOnlyForElectricityOrType4AndRaisesItsEvents()
        Dim count = Function(fuel As String, type As Integer)
                        Using o As New OSRDataEntry(fuel, type)
                            Return CType(o.Controls.Find("ComboBox_OSR_Type", True)(0), ComboBox).Items.Count
                        End Using
                    End Function
        ' Natural Gas with type 1 keeps three types. Electricity, or type 3 with any fuel, keeps a
        ' fourth.
        Assert.Equal(3, count("Natural Gas", 1))
        Assert.Equal(4, count("Electricity", 0))
        Assert.Equal(4, count("Natural Gas", 3))

        Using f As New Form
            Dim o As New OSRDataEntry("Natural Gas", 1)
            f.Controls.Add(o)
            f.Show()
            Dim got As New List(Of String), log = Logger(o, got)
            AddHandler o.StartDateButtonClickedEvent, log("Start") : AddHandler o.EndDateButtonClickedEvent, log("End")
            AddHandler o.GenerationTextChangedEvent, log("Generation") : AddHandler o.DateTextChangedEvent, log("Date")
            AddHandler o.NameTextChangedEvent, log("Name") : AddHandler o.DeletedEvent, log("Deleted")
            AddHandler o.EnergyTypeChangedEvent, log("Type")
            o.btnStartDate.PerformClick() : o.btnEndDate.PerformClick()
            o.NameText = "PV" : o.GenerationText = "500" : o.MaskedTextBox1Text = "01/01/2023"
            CType(o.Controls.Find("ComboBox_OSR_Type", True)(0), ComboBox).SelectedIndex = 2
            o.btnDelete.PerformClick()
            ' The buttons, the three text setters, the combo change and Delete each raise their
            ' own event once, in the order they are acted on.
            Assert.Equal({"Start", "End", "Name", "Generation", "Date", "Type", "Deleted"}, got)
            ' EnergyType reads back the combo's selected index.
            Assert.Equal(2, o.EnergyType)
            o.AnnualDayEnergy = 1234.5D
            ' The annual figure is shown with two decimals and a thousands separator.
            Assert.Equal("1,234.50", o.tb365DayEnergy.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CheckedListTogglesItsRowOnClickAndPaintsCheckedRows()
        Dim t As New DataTable
        t.Columns.Add("CODE") : t.Columns.Add("NAME") : t.Columns.Add("CHECKED")
        ' CHECKED holds text. Both DBNull and "False" count as unchecked.
        t.Rows.Add("A", "First", DBNull.Value) : t.Rows.Add("B", "Second", "False")
        Using f As New Form, tp As New TabPage
            Dim cl As New CustomCheckedListBox With {.Name = "List", .DataSource = t, .DisplayMember = "NAME", .ValueMember = "CODE"}
            ' The list sits on a TabPage because SelectOrCheck finds it by name among that page's
            ' controls.
            tp.Controls.Add(cl) : f.Controls.Add(tp)
            f.Show()
            Dim click = Sub(i As Integer)
                            Dim r = cl.GetItemRectangle(i)
                            ' The click lands 20 px into the item rectangle, to the right of where
                            ' a check box would sit.
                            Fire(cl, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, r.X + 20, r.Y + 2, 0))
                        End Sub
            click(0)
            ' A click flips the bound row's CHECKED text between "True" and "False".
            Assert.Equal("True", t.Rows(0)("CHECKED"))
            click(0)
            Assert.Equal("False", t.Rows(0)("CHECKED"))
            ' The program checks a row by its value.
            Module2.SelectOrCheck(tp, "List", "B")
            Assert.Equal("True", t.Rows(1)("CHECKED"))

            ' Rows stack at 15 px; a checked row is filled right of its check box, in the disabled colour when disabled.
            Using bmp As New Bitmap(100, 40), g = Graphics.FromImage(bmp)
                ' A magenta background shows any pixel the control did not paint.
                g.Clear(Color.Magenta)
                For i = 0 To 1
                    ' Both rows are given the same 0 to 15 rectangle, yet row 1 is found at y 17.
                    ' So the control places each row at index × 15 itself, putting row 1 at y 15
                    ' to 29.
                    Fire(cl, "OnDrawItem", New DrawItemEventArgs(g, cl.Font, New Rectangle(0, 0, 100, 15), i, DrawItemState.None))
                Next
                ' Row 0, unchecked again, gets BackColor, while row 1, checked through
                ' SelectOrCheck, gets CheckedBackColor.
                Assert.Equal(cl.BackColor.ToArgb, bmp.GetPixel(98, 2).ToArgb)
                Assert.Equal(cl.CheckedBackColor.ToArgb, bmp.GetPixel(98, 17).ToArgb)
                ' Nothing is painted below the two rows, so y 35 keeps the magenta background.
                Assert.Equal(Color.Magenta.ToArgb, bmp.GetPixel(50, 35).ToArgb)
                cl.Enabled = False
                Fire(cl, "OnDrawItem", New DrawItemEventArgs(g, cl.Font, New Rectangle(0, 0, 100, 15), 1, DrawItemState.None))
                ' Once the list is disabled, the same checked row repaints in
                ' CheckedDisabledBackColor.
                Assert.Equal(cl.CheckedDisabledBackColor.ToArgb, bmp.GetPixel(98, 17).ToArgb)
            End Using
        End Using
    End Sub
End Class
