''' <summary>
''' A rich-text editor whose content in RTF1 can be copied into a separate clone window, myFrmMsg.
''' The controls on this form set that window's position, opacity, border, background and top-most
''' state. On load, Avenger computes the days left before expiry and fills Tag. HobbleMe or
''' DisableMe may then replace Tag before frmBuild_Load copies it into the title. xRel/yRel are
''' captured by chkRelative and used by frmBuild_Move, and lastBackColor is set on load and by
''' tsBack and read by chkTransparent.
''' </summary>
Public Class frmBuild
    ''' <summary>
    ''' isGold is only read in Avenger, where True makes an unexpired build report 9999 days.
    ''' </summary>
    Dim isGold As Boolean
    ''' <summary>
    ''' Holds Avenger's result; it is read by the Select in frmBuild_Load and written into
    ''' HobbleMe's warning text.
    ''' </summary>
    Dim iCodeDays As Short

    ''' <summary>
    ''' The clone window is created with this form and reused by every show and hide; it is closed
    ''' only in frmBuild_Closing.
    ''' </summary>
    Dim myFrmMsg As New frmMsg
    ''' <summary>
    ''' Offsets of the clone from this form: with the clone at Left 500 and this form at 200, xRel
    ''' is 300, so moving this form to 250 puts the clone at 550.
    ''' </summary>
    Public xRel As Integer = 0
    Public yRel As Integer = 0
    ''' <summary>
    ''' The editor's own back colour, kept so chkTransparent can give it back to the clone after the
    ''' pink setting.
    ''' </summary>
    Dim lastBackColor As Color

    Private Sub btnShowHide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowHide.Click
        ' Zoom is set three times: before filling, after the paste, and after Show, so the clone
        ' ends up at the editor's zoom.
        myFrmMsg.RTF2.ZoomFactor = Me.RTF1.ZoomFactor
        ' The button caption is the toggle state, so changing its text changes which branch runs.
        If btnShowHide.Text = "Show Clone" Then
            btnShowHide.Text = "Hide Clone"
            'need to zero out
            myFrmMsg.RTF2.Clear()
            ' With nothing selected, the whole document passes through the clipboard, replacing
            ' what the user had there; a selection is copied as RTF directly.
            If RTF1.SelectedText.Length = 0 Then
                RTF1.SelectAll()

                RTF1.Copy()
                myFrmMsg.RTF2.Paste()
                myFrmMsg.RTF2.ZoomFactor = Me.RTF1.ZoomFactor
            Else
                myFrmMsg.RTF2.Rtf = RTF1.SelectedRtf
            End If
            myFrmMsg.RTF2.BackColor = RTF1.BackColor
            myFrmMsg.Width = Me.Width
            myFrmMsg.RTF2.SelectionAlignment = RTF1.SelectionAlignment
            ' Width follows the whole form but height follows only the editor box.
            myFrmMsg.Height = RTF1.Height
            myFrmMsg.Opacity = Me.Opacity
            myFrmMsg.Show()
            myFrmMsg.RTF2.ZoomFactor = Me.RTF1.ZoomFactor
            ' Focus goes back to the editor so typing continues there rather than in the clone.
            Me.RTF1.Focus()
        Else
            btnShowHide.Text = "Show Clone"
            myFrmMsg.Hide()
        End If
    End Sub

    Private Sub frmBuild_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'get expiration day if any
        iCodeDays = Avenger(6)

        ' Negative means expired and disables cloning; 0 to 59 days puts a warning in the title,
        ' e.g. 45 calls HobbleMe; 60 or more, including 9999, keeps Avenger's title.
        Select Case iCodeDays
            Case Is < 0
                DisableMe()
            Case Is < 60
                HobbleMe()
            Case Else
        End Select

        ' Tag was filled by Avenger, or overwritten by HobbleMe or DisableMe, just above.
        Me.Text = Me.Tag

        Me.RTF1.AllowDrop = True
        lastBackColor = RTF1.BackColor

    End Sub
    'drag drop from app
    Private Sub RTF1_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles RTF1.DragDrop
        ' If no string data is present, GetData returns Nothing and ToString throws, which jumps
        ' to L0.
        On Error GoTo L0

        ' The dropped text is inserted once at the caret, and the existing formatting stays.
        RTF1.SelectedText = e.Data.GetData("System.String", True).ToString
        Exit Sub
L0:
        MsgBox("DragDrop error, " & Err.Description)
    End Sub
    Private Sub RTF1_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles RTF1.DragEnter
        ' Dropped text is accepted, and anything else shows the no-drop cursor.
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub frmBuild_Closing( _
    ByVal sender As Object, _
    ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles MyBase.Closing
        ' The clone is a separate form, so it is closed here along with its owner.
        myFrmMsg.Close()
    End Sub

    Private Sub frmBuild_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        MsgBox("got a drag drop from me")
        RTF1.LoadFile("d:\BelveMex.rtf")
    End Sub

    Private Sub frmBuild_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        RTF1.LoadFile(e.Data.GetData("FileName"))

    End Sub

    Private Sub frmBuild_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        ' A hidden clone is not moved; an unchecked chkRelative leaves it where it is.
        If myFrmMsg.Visible = False Then Exit Sub
        If chkRelative.Checked Then
            myFrmMsg.Top = Me.Top + yRel
            myFrmMsg.Left = Me.Left + xRel
        End If
    End Sub


    Private Sub tsFG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsFG.Click
        If colorDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            RTF1.SelectionColor = colorDlg.Color
        End If
    End Sub

    Private Sub tsFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsFont.Click
        If FontDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            RTF1.SelectionFont = FontDlg.Font
        End If
    End Sub

    Private Sub tsBG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBG.Click
        If colorDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            RTF1.SelectionBackColor = colorDlg.Color
        End If
    End Sub


    Private Sub tsBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBack.Click
        If colorDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' This changes the whole control's back colour, unlike the selection colours above,
            ' and is also remembered for chkTransparent.
            RTF1.BackColor = colorDlg.Color
            lastBackColor = colorDlg.Color
        End If

    End Sub

    Private Sub tbTransparency_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbTransparency.MouseDown
        ' Pressing the slider makes the clone's form back colour its TransparencyKey, so pixels of
        ' that colour are drawn see-through.
        myFrmMsg.TransparencyKey = myFrmMsg.BackColor

    End Sub

    Private Sub tbTransparency_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTransparency.Scroll
        ' A slider value of 30 gives an opacity of 0.7.
        myFrmMsg.Opacity = 1.0! - CSng(tbTransparency.Value / 100)

    End Sub

    Private Sub chkRelative_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRelative.CheckedChanged
        If chkRelative.Checked Then
            ' Offsets are captured only at the moment of checking; each new check captures them
            ' again.
            xRel = myFrmMsg.Left - Me.Left
            yRel = myFrmMsg.Top - Me.Top
        End If
    End Sub

    Private Sub chkBorder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBorder.CheckedChanged
        If chkBorder.Checked Then
            myFrmMsg.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Else
            myFrmMsg.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
    End Sub

    Private Sub chkTransparent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTransparent.CheckedChanged
        If chkTransparent.Checked Then
            myFrmMsg.RTF2.BackColor = lastBackColor
        Else
            myFrmMsg.RTF2.BackColor = Color.Pink
        End If

    End Sub


    Private Sub tsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSave.Click
        sfd.InitialDirectory = Environment.CurrentDirectory

        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' SaveFile with only a path writes RTF.
            RTF1.SaveFile(sfd.FileName)
        End If
    End Sub

    Private Sub tsOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsOpen.Click
        ofd.InitialDirectory = Environment.CurrentDirectory
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            'is it rtf?
            Dim xFile As String = ofd.FileName
            Dim xLen As Int16 = xFile.Length
            ' This takes the last four characters: for "C:\a.rtf", length 8, it starts at 5 and
            ' gives ".rtf"; anything else loads as plain text.
            Dim xExt As String = Mid(xFile, xLen - 3, xLen)
            If LCase(xExt) = ".rtf" Then
                RTF1.LoadFile(ofd.FileName, System.Windows.Forms.RichTextBoxStreamType.RichText)
            Else
                RTF1.LoadFile(ofd.FileName, System.Windows.Forms.RichTextBoxStreamType.PlainText)
            End If
        End If
    End Sub

    Private Sub tsmLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmLeft.Click
        RTF1.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub tsmCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCenter.Click
        RTF1.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub tsmRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRight.Click
        RTF1.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    Private Sub chkKeepOnTop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKeepOnTop.CheckedChanged
        If chkKeepOnTop.Checked Then
            myFrmMsg.TopMost = True
        Else
            myFrmMsg.TopMost = False
        End If
    End Sub

    Private Sub tb_zoom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tb_zoom.MouseDown
        ' A right click resets both the slider and the zoom to their starting state.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            tb_zoom.Value = 0
            RTF1.ZoomFactor = 1.0
        End If

    End Sub

    Private Sub tb_zoom_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_zoom.Scroll
        ' The slider is divided by ten: 15 gives 1.5, 0 is treated as 1 giving 0.1, and -5 gives
        ' -0.5 which clamps to 0.1; the top clamp is 64.
        Dim val As Decimal = tb_zoom.Value
        If val = 0 Then val = 1
        val /= 10
        val = Math.Max(val, 0.1) ' Avoid negative values.
        val = Math.Min(val, 64)
        RTF1.ZoomFactor = val
    End Sub

    ''' <summary>
    ''' Expiry is the executable's last write time plus iMonths. Returns -1 once that moment has
    ''' passed, 9999 when isGold is set, otherwise the whole days left.
    ''' </summary>
    Public Function Avenger(Optional ByVal iMonths As Int16 = 6) As Short
        ' Tag carries the title text that frmBuild_Load copies into Text, so it is filled here before
        ' HobbleMe or DisableMe may overwrite it.
        Me.Tag = "" 'set ver blank
        Dim dt As DateTime
        Dim lws As DateTime
        Dim xR As Int16
        xR = 0
        Dim myExePath As String = System.Windows.Forms.Application.ExecutablePath
        lws = System.IO.File.GetLastWriteTime(myExePath)
        ' The expiry moment is iMonths calendar months after the executable's last write.
        dt = DateAdd(DateInterval.Month, iMonths, lws)
        Dim gComp As String
        Dim lYear As Integer = DatePart(DateInterval.Year, lws)
        gComp = "  v" & My.Application.Info.Version.Major & "."
        gComp &= (lYear - 2000)
        ' The version string is the major version, the year minus 2000, and days since the first
        ' day of that year, so the first day gives 0.
        gComp &= "." & DateDiff("d", DateValue(DateSerial(lYear, 1, 1)), lws)

        'test for expired
        If Now > dt Then
            xR = -1
        Else
            If isGold Then
                xR = 9999
            Else
                ' DateDiff counts whole day boundaries crossed between now and expiry.
                xR = DateDiff(DateInterval.Day, Now, dt)
            End If
        End If
        Me.Tag = "MsgBoard Cloner " & gComp & " by NorlaDor"
        Return xR
    End Function

    Public Sub HobbleMe(Optional ByVal verdict As String = "")
        Dim x As String
        ' iCodeDays must already hold Avenger's result, as it does when called from frmBuild_Load.
        x = "MsgBoard WARNING, in " & iCodeDays & " days this code will expire. Please download new code @ NorlaDor.example"
        Me.Tag = x
    End Sub
    Public Sub DisableMe(Optional ByVal verdict As String = "")
        ' Disabling the button stops the clone from being shown, and the title states the build
        ' has expired.
        btnShowHide.Enabled = False
        Dim x As String
        x = "MsgBoard has EXPIRED, please download new code @ NorlaDor.example"
        Me.Tag = x
    End Sub

End Class
