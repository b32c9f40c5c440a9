' Writes the quick start help into a rich text box one line at a time when the form first appears,
' then lets the user close or print it. Printing copies the form's on-screen pixels into a bitmap
' with BitBlt and keeps a copy in Print_Image. It then hands the print document to a print dialog,
' and the PrintPage handler draws that stored image. Print_Image is the only state the print click
' and the page handler share, so it is filled before prntDoc.Print runs.
Partial Public Class DIRTquickStart

    '- Closes the DIRTquickStart Form.
    Private Sub buttonCloseQSH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCloseQSH.Click
        ' Setting DialogResult closes a form shown with ShowDialog and returns OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    '- Loads up the Quick Start Form details to the user.
    Private Sub DIRTquickStart_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Both buttons stay disabled until the last help line is written, so the form cannot be
        ' closed or printed partway through the display.
        Me.buttonCloseQSH.Enabled = False
        Me.buttonPrintQSH.Enabled = False
        ' Clearing first means each showing starts from an empty box instead of appending to
        ' earlier text.
        Me.richtextboxDisplayQSH.Clear()
        '
        System.Windows.Forms.Application.DoEvents()
        '
        Call DIRTmodule.subDisplayLineSlowly("DIRT™ - Driver's Informative Reaction Timer", "center", 20)
        Call DIRTmodule.subDisplayLineSlowly("DIRT™ Quick Start Help", "center", 16)
        ' The leading NewLine puts a blank line between the two heading lines and the steps.
        Call DIRTmodule.subDisplayLineSlowly(Environment.NewLine & "   Click on DIRT's Start button.  The yellow light shuts off.", "left", 12)
        Call DIRTmodule.subDisplayLineSlowly("   Using the finger of one hand, do the following:", "left", 12)
        Call DIRTmodule.subDisplayLineSlowly("    => Press and hold the 'Shift' key to start the timer.  The green light", "left", 12)
        Call DIRTmodule.subDisplayLineSlowly("        will come on.", "left", 12)
        Call DIRTmodule.subDisplayLineSlowly("    => At a random number of seconds, the green light will go out and the red", "left", 12)
        Call DIRTmodule.subDisplayLineSlowly("        light will come on.", "left", 12)
        Call DIRTmodule.subDisplayLineSlowly("    => When the red light comes on, release the 'Shift' key and with the same", "left", 12)
        Call DIRTmodule.subDisplayLineSlowly("        finger, tap the 'Space Bar' to stop the timers.  Red light will go out.", "left", 12)
        Call DIRTmodule.subDisplayLineSlowly("    => Your perception time, reaction time, total time, and distance traveled", "left", 12)
        Call DIRTmodule.subDisplayLineSlowly("        before applying the brakes is displayed.", "left", 12)
        Call DIRTmodule.subDisplayLineSlowly("    => Press and hold the 'Shift' key to restart the timing test", "left", 12)
        ' The buttons are re-enabled only after every line has been displayed.
        Me.buttonCloseQSH.Enabled = True
        Me.buttonPrintQSH.Enabled = True
    End Sub

    '- They want to print out the quick start form
    Private Sub buttonPrintQSH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonPrintQSH.Click
        ' Hiding the buttons and calling Refresh repaints the form without them, so the captured
        ' image shows only the help text.
        Me.buttonCloseQSH.Visible = False
        Me.buttonPrintQSH.Visible = False
        Me.Refresh()
        Dim gph As System.Drawing.Graphics
        Dim hdc_src As IntPtr
        Dim hdc_dest As IntPtr
        Dim memBMP As Bitmap
        Dim memGph As Graphics
        ' ** code to print image as shown on form
        '
        Dim MyPrintDialog As New PrintDialog
        '
        gph = Me.CreateGraphics()
        ' The bitmap is created compatible with the form's graphics, and BitBlt then copies the
        ' client area from the form's device context into the bitmap's.
        memBMP = New Bitmap(Me.Width, Me.Height, gph)
        memGph = Graphics.FromImage(memBMP)
        hdc_src = gph.GetHdc
        hdc_dest = memGph.GetHdc
        BitBlt(hdc_dest, 0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height, hdc_src, 0, 0, &HCC0020)
        '
        If Print_Image IsNot Nothing Then Print_Image.Dispose()
        ' A clone is kept because memBMP is disposed a few lines below.
        Print_Image = CType(memBMP.Clone, Image)
        ' Each device context is released before its Graphics object is disposed.
        gph.ReleaseHdc(hdc_src)
        memGph.ReleaseHdc(hdc_dest)
        gph.Dispose()
        memGph.Dispose()
        memBMP.Dispose()
        '
        '
        MyPrintDialog.Document = Me.prntDoc
        ' OriginAtMargins makes the image drawn at 0,0 in PrintPage start at the top-left margin
        ' of a landscape page.
        Me.prntDoc.DefaultPageSettings.Landscape = True
        Me.prntDoc.OriginAtMargins = True
        Dim printResult As DialogResult = MyPrintDialog.ShowDialog()
        If (printResult = Windows.Forms.DialogResult.OK) Then
            ' Print raises PrintPage, which draws Print_Image.
            Me.prntDoc.Print()
        End If
        ' The buttons are restored whether or not the user chose to print.
        Me.buttonCloseQSH.Visible = True
        Me.buttonPrintQSH.Visible = True
    End Sub
    '
    ' Other variables
    '
    Private Print_Image As Image
    Declare Auto Function BitBlt Lib "GDI32.DLL" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    Private Sub prntDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prntDoc.PrintPage
        ' Draws the captured form at its own size on a single page, since HasMorePages is never
        ' set.
        e.Graphics.DrawImage(Print_Image, 0, 0)
    End Sub

End Class
