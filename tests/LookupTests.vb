Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

<Collection("Program")>
Public Class LookupTests
    <Fact>
    Public Sub TheButtonIsEnabledOnlyWhileTextBox1HoldsText()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            ' A freshly shown form starts with Button2 disabled; after each Text change the test
            ' pumps messages until the button state flips rather than expecting it at once.
            Assert.False(main.Button2.Enabled)
            main.TextBox1.Text = "198.51.100.7"
            Assert.True(ProgramFixture.PumpUntil(Function() main.Button2.Enabled))
            main.TextBox1.Text = ""
            Assert.True(ProgramFixture.PumpUntil(Function() Not main.Button2.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub LookupByButtonFillsTheBoxesFromTheServiceAndPicksAFlag()
        Using main As WindowsApplication1.Main = ReadyToLookUp("198.51.100.7")
            ' Zero means the lookup opened no modal dialog; PerformClick runs the click handler on
            ' this thread, so the boxes are already filled when the assertions below run.
            Assert.Equal(0, ProgramFixture.DismissingDialogs(Sub() main.Button2.PerformClick()))
            ' Expected values follow the box order in the second array, not the box numbering:
            ' TextBox9 holds the country name between TextBox4 and TextBox5, and TextBox1, the
            ' typed address, is not checked here.
            Assert.Equal({"198.51.100.7", "Lindenfeld Online", "Lindenfeld Werke", "Germany", "DE", "Nordmark", "Lindenfeld", "12345", "52.30", "11.90", "Europe/Berlin"},
                         {main.TextBox2.Text, main.TextBox3.Text, main.TextBox4.Text, main.TextBox9.Text, main.TextBox5.Text, main.TextBox6.Text, main.TextBox7.Text, main.TextBox8.Text, main.TextBox10.Text, main.TextBox11.Text, main.TextBox12.Text})
            Assert.NotNull(main.PictureBox1.Image)
            ' After a successful lookup the last log entry is still "Checking ip...", so success
            ' adds no log entry of its own.
            Assert.Equal("Checking ip...", ProgramFixture.LogItems().Last())
        End Using
    End Sub

    <Fact>
    Public Sub AnAddressInNoRangeEndsInTheCatchWithTimeoutAndQuestionMarks()
        Using main As WindowsApplication1.Main = ReadyToLookUp("198.51.101.7")
            ' The service answers 404 when no row of its table holds the address; the program must
            ' then show exactly one modal dialog, log "Timeout.." right after "Checking ip...",
            ' and put "???" in all twelve boxes, TextBox1 included.
            Assert.Equal(1, ProgramFixture.DismissingDialogs(Sub() main.Button2.PerformClick()))
            Assert.Equal({"Checking ip...", "Timeout.."}, ProgramFixture.LogItems().Skip(ProgramFixture.LogItems().Length - 2))
            Assert.All(TextBoxes(main), Sub(box) Assert.Equal("???", box.Text))
        End Using
    End Sub

    <Fact>
    Public Sub EnterLooksUpAtTheHiddenAddressAndEndsInItsCatch()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.TextBox1.Text = "198.51.100.7"
            Dim logged As Integer = ProgramFixture.LogItems().Length
            PressKey(main.TextBox1, Keys.A)
            ' A key other than Enter must leave the log untouched.
            Assert.Equal(logged, ProgramFixture.LogItems().Length)
            Assert.Equal(1, ProgramFixture.DismissingDialogs(Sub() PressKey(main.TextBox1, Keys.Enter)))
            ' Skip(logged) keeps only the entries added by Enter, and there must be exactly these
            ' two.
            Assert.Equal({"17556", "19512"}, ProgramFixture.LogItems().Skip(logged))
            ' The expected texts step by 18 from 19698 in box order: TextBox1 holds 19698,
            ' TextBox2 holds 19716, and TextBox12 holds 19698 + 18 * 11 = 19896.
            Assert.Equal(Enumerable.Range(0, 12).Select(Function(i) (19698 + 18 * i).ToString()), TextBoxes(main).Select(Function(box) box.Text))
        End Using
    End Sub

    Private Shared Function ReadyToLookUp(ByVal address As String) As WindowsApplication1.Main
        Dim main As WindowsApplication1.Main = ProgramFixture.ShownMain()
        main.TextBox1.Text = address
        ' Waits for Button2 to become enabled, because PerformClick on a disabled button does
        ' nothing.
        ProgramFixture.PumpUntil(Function() main.Button2.Enabled)
        Return main
    End Function

    Private Shared Sub PressKey(ByVal box As TextBox, ByVal key As Keys)
        ' OnKeyDown is protected on Control, so reflection calls it; this raises the box's KeyDown
        ' handlers with the given key without a real keystroke.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(key)})
    End Sub

    Private Shared Function TextBoxes(ByVal main As WindowsApplication1.Main) As TextBox()
        ' Numeric order TextBox1 to TextBox12, which the "???" check and the stepped values rely
        ' on.
        Return {main.TextBox1, main.TextBox2, main.TextBox3, main.TextBox4, main.TextBox5, main.TextBox6, main.TextBox7, main.TextBox8, main.TextBox9, main.TextBox10, main.TextBox11, main.TextBox12}
    End Function
End Class
