Public Class frmMsg

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Under Mono a rich text box drops the formatting of rich text set before it has a handle,
        ' and frmBuild fills RTF2 before the clone is first shown, so RTF2 gets its handle here.
        Dim rtfHandle As IntPtr = RTF2.Handle
    End Sub

End Class
