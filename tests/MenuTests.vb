''' <summary>The jobs that need no readings: the start and the context menus.</summary>
Public Class MenuTests
    Inherits Meter

    <Fact>
    Public Sub StartShowsTheMainWindowWithTheSystemsPorts()
        Run(Sub(forms) forms.Form1.Show())
        ' Before a port is chosen, the caption is "Voltmetr", with no connection state.
        Assert.Equal("Voltmetr", Read(Function(forms) forms.Form1.Text))
        Dim listed As Object() = Read(Function(forms) forms.Form1.ToolStripComboBox1.Items.Cast(Of Object)().ToArray())
        Assert.Contains(Port, listed)
        ' The port box lists exactly the system's port names in the same order, the socat link
        ' among them.
        Assert.Equal(IO.Ports.SerialPort.GetPortNames(), listed)
    End Sub

    <Fact>
    Public Sub EachListShowsItsMeterAndFreesItsItemWhenClosed()
        Run(Sub(forms)
                forms.Form1.Show()
                forms.Form3.Show()
                forms.Form5.Show()
                forms.Form7.Show()
                ' A log entry set straight on Form1 must later appear in Form2's text box when the
                ' main list opens.
                forms.Form1.strList = "12:00:00  -  1.5 "
            End Sub)
        ' Each row pairs a meter's list item with its list window and the caption that list shows
        ' here.
        Dim lists = New(Item As Func(Of MyProject.MyForms, ToolStripMenuItem), List As Func(Of MyProject.MyForms, Form), Title As String)() {
            (Function(f) f.Form1.ListToolStripMenuItem, Function(f) f.Form2, "List . . . 0"),
            (Function(f) f.Form3.ShowListToolStripMenuItem, Function(f) f.Form4, "List 2 . . . 0"),
            (Function(f) f.Form5.ShowListToolStripMenuItem, Function(f) f.Form6, "List 3 . . . 0"),
            (Function(f) f.Form7.ShowListToolStripMenuItem, Function(f) f.Form8, "List 4 . . . 0")}
        For Each meter In lists
            ' Opening a list disables its item, and closing the list enables the item again
            ' through the list's closed handler.
            Click(meter.Item)
            Assert.Equal(meter.Title, Read(Function(forms) meter.List(forms).Text))
            Assert.False(Read(Function(forms) meter.Item(forms).Enabled))
            Run(Sub(forms) meter.List(forms).Close())
            Assert.True(Read(Function(forms) meter.Item(forms).Enabled))
        Next
        ' Reopened after its first close, the main list shows the strList set above.
        Click(Function(forms) forms.Form1.ListToolStripMenuItem)
        Assert.Equal("12:00:00  -  1.5 ", Read(Function(forms) forms.Form2.TextBox1.Text))
    End Sub

    <Fact>
    Public Sub TransparencySetsTheOpacityAndChecksOneItem()
        Run(Sub(forms) forms.Form1.Show())
        ' The third transparency item gives an opacity of 0.6, compared to two decimals, and
        ' leaves only itself checked of the four items.
        Click(Function(forms) forms.Form1.VisibleToolStripMenuItem2)
        Assert.Equal(0.6, Read(Function(forms) forms.Form1.Opacity), 2)
        Dim checks As Boolean() = Read(Function(forms) {forms.Form1.VisibleToolStripMenuItem.Checked, forms.Form1.VisibleToolStripMenuItem1.Checked, forms.Form1.VisibleToolStripMenuItem2.Checked, forms.Form1.VisibleToolStripMenuItem4.Checked})
        Assert.Equal({False, False, True, False}, checks)
    End Sub

    <Fact>
    Public Sub AlwaysOnTopPutsTheWindowAndItsListOnTopAndBack()
        Run(Sub(forms)
                forms.Form1.Show()
                forms.Form3.Show()
            End Sub)
        ' Current puts Form1 and its list Form2 on top, the second meter's item does so for Form3
        ' and Form4, and Form9's item for Form9 alone.
        Click(Function(forms) forms.Form1.CurrentToolStripMenuItem)
        Click(Function(forms) forms.Form3.AlwaysOnTopToolStripMenuItem)
        Click(Function(forms) forms.Form9.AlwaysOnTopToolStripMenuItem)
        Assert.True(Read(Function(forms) forms.Form1.TopMost AndAlso forms.Form2.TopMost AndAlso forms.Form3.TopMost AndAlso forms.Form4.TopMost AndAlso forms.Form9.TopMost))
        ' A second click on Current takes Form1 and Form2 off top and clears the item's check.
        Click(Function(forms) forms.Form1.CurrentToolStripMenuItem)
        Assert.False(Read(Function(forms) forms.Form1.TopMost OrElse forms.Form2.TopMost OrElse forms.Form1.CurrentToolStripMenuItem.Checked))
    End Sub

    <Fact>
    Public Sub AllWindowsPutsEveryWindowOnTopEvenAfterCurrent()
        Run(Sub(forms) forms.Form1.Show())
        ' All puts every window on top even after Current was checked, and a second click takes
        ' every one off top.
        Click(Function(forms) forms.Form1.CurrentToolStripMenuItem)
        Click(Function(forms) forms.Form1.AllToolStripMenuItem)
        ' Reading each default instance creates any window not made yet, so all nine are checked
        ' whether shown or not.
        Dim every As Func(Of MyProject.MyForms, Boolean()) = Function(f) {f.Form1.TopMost, f.Form2.TopMost, f.Form3.TopMost, f.Form4.TopMost, f.Form5.TopMost, f.Form6.TopMost, f.Form7.TopMost, f.Form8.TopMost, f.Form9.TopMost}
        Assert.True(Read(Function(forms) forms.Form1.AllToolStripMenuItem.Checked))
        Assert.All(Read(every), Sub(onTop) Assert.True(onTop))
        Click(Function(forms) forms.Form1.AllToolStripMenuItem)
        Assert.False(Read(Function(forms) forms.Form1.AllToolStripMenuItem.Checked))
        Assert.All(Read(every), Sub(onTop) Assert.False(onTop))
    End Sub

    <Fact>
    Public Sub NameGrowsTheWindowToShowTheBoxAndShrinksItAgain()
        Run(Sub(forms) forms.Form1.Show())
        ' Name raises the height from 112 to 130 to show the name box, and a second click restores
        ' 112.
        Click(Function(forms) forms.Form1.NameToolStripMenuItem)
        Assert.Equal(130, Read(Function(forms) forms.Form1.Height))
        Click(Function(forms) forms.Form1.NameToolStripMenuItem)
        Assert.Equal(112, Read(Function(forms) forms.Form1.Height))
    End Sub

    <Fact>
    Public Sub AnExtraMeterOpensAndOnClosingFreesItsItemBlanksOperationsAndClosesItsList()
        Run(Sub(forms) forms.Form1.Show())
        ' Opening the second meter shows Form3 and disables its menu item.
        Click(Function(forms) forms.Form1.Voltmeter2ToolStripMenuItem)
        Assert.True(Read(Function(forms) forms.Form3.Visible AndAlso Not forms.Form1.Voltmeter2ToolStripMenuItem.Enabled))
        Click(Function(forms) forms.Form3.ShowListToolStripMenuItem)
        ' The list is held as an object, because the default instance would make a new Form4 once
        ' this one is disposed.
        Dim list As Form = Read(Function(forms) forms.Form4)
        Run(Sub(forms)
                ' Label10 is set first so the test can see Form3's closing blank it back to "- -
                ' -".
                forms.Form9.Label10.Text = "1.5"
                forms.Form3.Close()
            End Sub)
        ' Closing Form3 enables its item again and disposes its open list.
        Assert.True(Read(Function(forms) forms.Form1.Voltmeter2ToolStripMenuItem.Enabled AndAlso list.IsDisposed))
        Assert.Equal("- - -", Read(Function(forms) forms.Form9.Label10.Text))
    End Sub

    <Fact>
    Public Sub LevelsShowsTheOpenMetersReadings()
        Run(Sub(forms)
                forms.Form1.Show()
                forms.Form5.Show()
                ' Form1 and Form5 get readings while Form3 and Form7 stay closed, so Levels must
                ' show "- - -" for those two.
                forms.Form1.C = 1.5
                forms.Form5.C = 7.5
            End Sub)
        Click(Function(forms) forms.Form1.LevelsToolStripMenuItem)
        Assert.False(Read(Function(forms) forms.Form1.LevelsToolStripMenuItem.Enabled))
        ' Levels fills its labels on a timer tick, so the test waits for the first tick.
        Assert.True(Eventually(Function(forms) forms.Form10.Label1.Text = "1.5v"))
        Assert.Equal({"1.5v", "- - -", "7.5v", "- - -"}, Read(Function(forms) {forms.Form10.Label1.Text, forms.Form10.Label2.Text, forms.Form10.Label3.Text, forms.Form10.Label4.Text}))
        Run(Sub(forms) forms.Form10.Close())
        Assert.True(Read(Function(forms) forms.Form1.LevelsToolStripMenuItem.Enabled))
    End Sub

    <Fact>
    Public Sub AboutShowsTheProductAndClosesOnOk()
        Run(Sub(forms) forms.Form1.Show())
        Click(Function(forms) forms.Form1.AboutToolStripMenuItem)
        ' The product name comes from the assembly's information.
        Assert.Equal("Voltmeter", Read(Function(forms) forms.AboutBox1.LabelProductName.Text))
        Dim box As Form = Read(Function(forms) forms.AboutBox1)
        Run(Sub(forms) forms.AboutBox1.OKButton.PerformClick())
        ' Pressing OK closes the box, which leaves it disposed.
        Assert.True(Read(Function(forms) box.IsDisposed))
    End Sub

End Class
