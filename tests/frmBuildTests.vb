Imports System.IO
Imports System.Reflection
Imports MsgBoard

' One test a job of frmBuild, run through the form's own controls and events.
' All tests sit in one class, so xunit runs them one after another on the display.
Public Class frmBuildTests

    ' Opens the editor as the program does: Show raises Load.
    Private Shared Function Editor(Optional ByVal text As String = "Hello board") As frmBuild
        ' The editor is shown before the text is set, so anything Load does runs first and RTF1
        ' then gets the test text; each test closes the form it gets back.
        Dim f As New frmBuild
        f.Show()
        f.RTF1.Text = text
        Return f
    End Function

    ' The clone window that the editor holds.
    Private Shared Function Clone(ByVal f As frmBuild) As frmMsg
        ' The field is private, so it is read by reflection; if the name stops matching, GetField
        ' returns Nothing and GetValue throws, failing the test instead of handing back a null
        ' clone.
        Return CType(GetType(frmBuild).GetField("myFrmMsg", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), frmMsg)
    End Function

    ' Raises a control's event the way its own input would, through its protected On... method.
    Private Shared Sub Raise(ByVal c As Control, ByVal onEvent As String, ByVal e As EventArgs)
        ' The search also finds protected On... methods declared on a base control class, because
        ' non-public instance lookup includes protected members of base types; the event args are
        ' passed as the only argument.
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ' Answers the next modal dialog as a person would: fill it in, then press the button.
    Private Shared Sub Answer(ByVal fill As Action(Of Form), ByVal button As String)
        ' Answer must be called before the click that opens the dialog, because ShowDialog blocks
        ' the test; the timer keeps ticking under the dialog's own message loop and polls every
        ' 100 ms until a modal form appears.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each dlg As Form In Application.OpenForms
                                   If dlg.Modal Then
                                       ' The timer is stopped before anything else, so a later
                                       ' tick can't answer this dialog a second time or catch a
                                       ' dialog opened afterwards.
                                       t.Stop()
                                       fill(dlg)
                                       ' First throws if no button has exactly this caption.
                                       dlg.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ' Types a file name into a file dialog's name box.
    Private Shared Sub AnswerFile(ByVal path As String, ByVal button As String)
        ' The type check drops ComboBox subclasses, and Last takes the final plain combo box in
        ' the dialog's control order.
        Answer(Sub(dlg) dlg.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = path, button)
    End Sub

    ''' <summary>
    ''' No control in the colour dialog is touched; the colour is set on the editor's colorDlg
    ''' component while it is open, and then OK is pressed.
    ''' </summary>
    Private Shared Sub AnswerColor(ByVal f As frmBuild, ByVal c As Color)
        Answer(Sub(dlg) f.colorDlg.Color = c, "OK")
    End Sub

    <Fact>
    Public Sub Start_OpensWithTitleFromAvenger()
        Dim f = Editor()
        Assert.True(f.Visible)
        ' Right after Show, the caption equals the text held in Tag.
        Assert.Equal(CStr(f.Tag), f.Text)
        f.Avenger(600)
        ' After Avenger(600), Tag must be the plain title, with a three-part version that starts
        ' at 1.
        Assert.Matches("^MsgBoard Cloner   v1\.\d+\.\d+ by NorlaDor$", CStr(f.Tag))
        f.Close()
    End Sub

    <Fact>
    Public Sub Expiry_BelowZeroDisablesElseDaysLeft()
        Dim f = Editor()
        ' A negative month count gives a negative result, which is the case this test's name
        ' treats as disabling.
        Assert.True(f.Avenger(-1) < 0)
        ' The expiry is counted from the executable's last write time plus the given months; 600
        ' months is about 18,260 days.
        Dim expiry = File.GetLastWriteTime(Application.ExecutablePath).AddMonths(600)
        ' The range of plus or minus one day absorbs the truncation to whole days and the clock
        ' moving between the two Now reads.
        Assert.InRange(f.Avenger(600), CInt(Int((expiry - Now).TotalDays)) - 1, CInt(Int((expiry - Now).TotalDays)) + 1)
        ' The day count from Avenger(6) is the number that HobbleMe's warning must quote in Tag.
        Dim daysLeft = f.Avenger(6)
        f.HobbleMe()
        Assert.StartsWith("MsgBoard WARNING, in " & daysLeft & " days this code will expire.", CStr(f.Tag))
        f.DisableMe()
        ' Once DisableMe has run, btnShowHide is disabled, so the clone can no longer be toggled.
        Assert.False(f.btnShowHide.Enabled)
        Assert.StartsWith("MsgBoard has EXPIRED", CStr(f.Tag))
        f.Close()
    End Sub

    <Fact>
    Public Sub Write_TypedTextShows()
        Dim f = Editor("")
        ' Each key reaches the editor as the character message that typing sends.
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each key In "Hi there"
            ' &H102 is WM_CHAR, with the character code in wParam; the protected WndProc is
            ' invoked by reflection, so each key goes through the control's own message handling.
            wndProc.Invoke(f.RTF1, New Object() {Message.Create(f.RTF1.Handle, &H102, New IntPtr(AscW(key)), IntPtr.Zero)})
        Next
        Assert.Equal("Hi there", f.RTF1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub TextFG_ColoursSelection()
        Dim f = Editor()
        ' Characters 6 to 10 are "board" in "Hello board".
        f.RTF1.Select(6, 5)
        AnswerColor(f, Color.Red)
        ' The answer is armed before the click, because the click opens the colour dialog modally
        ' and waits for the timer to answer it.
        f.tsFG.PerformClick()
        Assert.Equal(Color.Red.ToArgb(), f.RTF1.SelectionColor.ToArgb())
        f.Close()
    End Sub

    <Fact>
    Public Sub TextBG_FillsSelectionBackground()
        Dim f = Editor()
        f.RTF1.Select(6, 5)
        AnswerColor(f, Color.Yellow)
        f.tsBG.PerformClick()
        Assert.Equal(Color.Yellow.ToArgb(), f.RTF1.SelectionBackColor.ToArgb())
        f.Close()
    End Sub

    <Fact>
    Public Sub TextAlign_AlignsParagraph()
        Dim f = Editor()
        f.tsmCenter.PerformClick()
        Assert.Equal(HorizontalAlignment.Center, f.RTF1.SelectionAlignment)
        f.tsmRight.PerformClick()
        Assert.Equal(HorizontalAlignment.Right, f.RTF1.SelectionAlignment)
        f.tsmLeft.PerformClick()
        Assert.Equal(HorizontalAlignment.Left, f.RTF1.SelectionAlignment)
        f.Close()
    End Sub

    <Fact>
    Public Sub Font_AppliesToSelection()
        Dim f = Editor()
        f.RTF1.Select(0, 5)
        Answer(Sub(dlg)
                   ' The first list box is taken as the size list; if "12" is missing,
                   ' FindStringExact returns -1 and the selection is cleared.
                   Dim sizes = dlg.Controls.OfType(Of ListBox).First()
                   sizes.SelectedIndex = sizes.FindStringExact("12")
               End Sub, "OK")
        f.tsFont.PerformClick()
        ' The expected value is a Single, because Font.Size is a Single.
        Assert.Equal(12.0!, f.RTF1.SelectionFont.Size)
        f.Close()
    End Sub

    <Fact>
    Public Sub BodyBG_ColoursEditor()
        Dim f = Editor()
        AnswerColor(f, Color.Aqua)
        f.tsBack.PerformClick()
        ' Unlike tsBG, which colours only the selection, tsBack sets BackColor on the whole
        ' control.
        Assert.Equal(Color.Aqua.ToArgb(), f.RTF1.BackColor.ToArgb())
        f.Close()
    End Sub

    <Fact>
    Public Sub Open_LoadsRtfAnyCaseAsRichTextElsePlain()
        Dim f = Editor()
        ' The upper-case .RTF extension checks that the extension test ignores case; the .txt file
        ' holds RTF markup but must load as literal text, so the extension decides, not the
        ' content.
        Dim rtf = Path.Combine(Path.GetTempPath(), "msgboard.RTF")
        Dim txt = Path.Combine(Path.GetTempPath(), "msgboard.txt")
        File.WriteAllText(rtf, "{\rtf1 {\b bold}}")
        File.WriteAllText(txt, "{\rtf1 plain}")
        AnswerFile(rtf, "Open")
        f.tsOpen.PerformClick()
        Assert.Equal("bold", f.RTF1.Text.Trim())
        AnswerFile(txt, "Open")
        f.tsOpen.PerformClick()
        Assert.Equal("{\rtf1 plain}", f.RTF1.Text.Trim())
        f.Close()
    End Sub

    <Fact>
    Public Sub Save_WritesRtf()
        Dim f = Editor()
        Dim file = Path.Combine(Path.GetTempPath(), "msgboard-saved.rtf")
        ' Deleting the file first makes sure the read below sees this save and not a file left by
        ' an earlier run.
        IO.File.Delete(file)
        AnswerFile(file, "Save")
        f.tsSave.PerformClick()
        Dim saved = IO.File.ReadAllText(file)
        Assert.StartsWith("{\rtf", saved)
        Assert.Contains("Hello board", saved)
        f.Close()
    End Sub

    <Fact>
    Public Sub ShowHideClone_WholeText()
        Dim f = Editor()
        ' The zoom is set before the clone is shown, so the clone must copy it.
        f.RTF1.ZoomFactor = 2.0!
        f.btnShowHide.PerformClick()
        Dim c = Clone(f)
        Assert.True(c.Visible)
        Assert.Equal("Hide Clone", f.btnShowHide.Text)
        Assert.Equal("Hello board", c.RTF2.Text.Trim())
        Assert.Equal(f.RTF1.BackColor, c.RTF2.BackColor)
        Assert.Equal(f.Width, c.Width)
        ' The clone takes RTF1's height but the whole editor form's width.
        Assert.Equal(f.RTF1.Height, c.Height)
        Assert.Equal(2.0!, c.RTF2.ZoomFactor)
        f.btnShowHide.PerformClick()
        Assert.False(c.Visible)
        Assert.Equal("Show Clone", f.btnShowHide.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ShowClone_SelectionKeepsFormatting()
        Dim f = Editor()
        f.RTF1.Select(6, 5)
        f.RTF1.SelectionColor = Color.Red
        f.btnShowHide.PerformClick()
        Dim c = Clone(f)
        ' With text selected, only the selection goes to the clone, and it goes as rich text, so
        ' its colour is kept.
        Assert.Equal("board", c.RTF2.Text.Trim())
        c.RTF2.Select(0, 1)
        Assert.Equal(Color.Red.ToArgb(), c.RTF2.SelectionColor.ToArgb())
        f.Close()
    End Sub

    <Fact>
    Public Sub Move_CloneKeepsOffset()
        Dim f = Editor()
        f.btnShowHide.PerformClick()
        Dim c = Clone(f)
        c.Location = New Point(f.Left + 50, f.Top + 300)
        ' Unchecking and then checking the box records the clone's current offset from the editor,
        ' which here is 50 across and 300 down.
        f.chkRelative.Checked = False
        f.chkRelative.Checked = True
        f.Location = New Point(f.Left + 10, f.Top + 20)
        ' DoEvents lets the move messages run, so the clone follows the editor's 10, 20 shift and
        ' the 50, 300 offset still holds.
        Application.DoEvents()
        Assert.Equal(New Point(f.Left + 50, f.Top + 300), c.Location)
        f.Close()
    End Sub

    <Fact>
    Public Sub Border_And_KeepTop_SetClone()
        Dim f = Editor()
        ' These settings reach the clone even though it was never shown.
        Dim c = Clone(f)
        f.chkBorder.Checked = True
        Assert.Equal(FormBorderStyle.FixedSingle, c.FormBorderStyle)
        f.chkBorder.Checked = False
        Assert.Equal(FormBorderStyle.None, c.FormBorderStyle)
        f.chkKeepOnTop.Checked = True
        Assert.True(c.TopMost)
        f.chkKeepOnTop.Checked = False
        Assert.False(c.TopMost)
        f.Close()
    End Sub

    <Fact>
    Public Sub Transparency_SetsOpacityAndKey()
        Dim f = Editor()
        f.btnShowHide.PerformClick()
        Dim c = Clone(f)
        f.tbTransparency.Value = 25
        ' Setting Value does not raise Scroll, so Scroll is raised by hand; a value of 25 gives
        ' Opacity 0.75, that is 1 − 25/100.
        Raise(f.tbTransparency, "OnScroll", EventArgs.Empty)
        Assert.Equal(0.75, c.Opacity, 2)
        ' A left press on the trackbar makes the clone's BackColor its TransparencyKey.
        Raise(f.tbTransparency, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(c.BackColor, c.TransparencyKey)
        f.Close()
    End Sub

    <Fact>
    Public Sub Background_UsesLastBodyColourOrPink()
        Dim f = Editor()
        Dim c = Clone(f)
        AnswerColor(f, Color.Aqua)
        f.tsBack.PerformClick()
        ' With the box unchecked the clone's text box is pink; with it checked, the clone takes
        ' the last body colour picked through tsBack, here Aqua.
        f.chkTransparent.Checked = False
        Assert.Equal(Color.Pink, c.RTF2.BackColor)
        f.chkTransparent.Checked = True
        Assert.Equal(Color.Aqua.ToArgb(), c.RTF2.BackColor.ToArgb())
        f.Close()
    End Sub

    <Fact>
    Public Sub Zoom_ScalesClampsAndResets()
        Dim f = Editor()
        ' Each pair is a trackbar value and the zoom it should give: 25 gives 2.5, so the zoom is
        ' the value divided by ten; 0 and -40 would give zero or less and are held at 0.1; 100
        ' gives 10.
        For Each pair In {Tuple.Create(25, 2.5!), Tuple.Create(0, 0.1!), Tuple.Create(-40, 0.1!), Tuple.Create(100, 10.0!)}
            f.tb_zoom.Value = pair.Item1
            Raise(f.tb_zoom, "OnScroll", EventArgs.Empty)
            Assert.Equal(pair.Item2, f.RTF1.ZoomFactor, 3)
        Next
        ' A right press resets the trackbar to 0 and sets the zoom to 1, not the 0.1 that a value
        ' of 0 gives when scrolled.
        Raise(f.tb_zoom, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.Equal(0, f.tb_zoom.Value)
        Assert.Equal(1.0!, f.RTF1.ZoomFactor)
        f.Close()
    End Sub

    <Fact>
    Public Sub DropText_AcceptedAndInsertedOnceKeepingFormatting()
        Dim f = Editor()
        f.RTF1.Select(6, 5)
        f.RTF1.SelectionColor = Color.Red
        ' An empty selection at 6 puts the caret just before "board", where the drop inserts.
        f.RTF1.Select(6, 0)
        Dim text As New DragEventArgs(New DataObject(DataFormats.Text, "XYZ"), 0, 5, 5, DragDropEffects.All, DragDropEffects.None)
        Raise(f.RTF1, "OnDragEnter", text)
        Assert.Equal(DragDropEffects.Copy, text.Effect)
        Raise(f.RTF1, "OnDragDrop", text)
        ' "XYZ" appearing once shows that the drop inserted the text only one time.
        Assert.Equal("Hello XYZboard", f.RTF1.Text.Trim())
        ' Index 10 is the "o" of "board", moved three places by the drop, and it must still be
        ' red.
        f.RTF1.Select(10, 1)
        Assert.Equal(Color.Red.ToArgb(), f.RTF1.SelectionColor.ToArgb())
        Dim fileOnly As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {"a.rtf"}), 0, 5, 5, DragDropEffects.All, DragDropEffects.Copy)
        Raise(f.RTF1, "OnDragEnter", fileOnly)
        ' The effect starts as Copy, so None here shows that the handler rejects data that holds
        ' only a file list.
        Assert.Equal(DragDropEffects.None, fileOnly.Effect)
        f.Close()
    End Sub

    <Fact>
    Public Sub Close_ClosesClone()
        Dim f = Editor()
        f.btnShowHide.PerformClick()
        Dim c = Clone(f)
        f.Close()
        ' Closing the editor disposes the clone as well.
        Assert.True(c.IsDisposed)
    End Sub
End Class
