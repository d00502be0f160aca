''' <summary>
''' Loads the typed URL into an embedded browser, renders the finished page into a bitmap shown in a
''' picture box, and lets the user save that bitmap as a BMP file. Capture starts navigation with
''' both buttons off, and DocumentCompleted renders the page and turns them back on, so Save is only
''' usable after a render succeeds. Captions come from GetText, given English and Greek strings.
''' </summary>
Public Class frmWebPagePhotographer

    Private Sub btnCapturePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCapturePicture.Click
        Try
            ' Both buttons stay disabled until DocumentCompleted re-enables them, so a navigation
            ' that never completes leaves them off; one that fails at once gives Capture back.
            btnCapturePicture.Enabled = False
            btnSaveCapturedPicture.Enabled = False

            Fenvira_WebBrowser1.Navigate(txtURL.Text)
        Catch ex As Exception
            btnCapturePicture.Enabled = True
            HandleException(ex)
        End Try
    End Sub

    Private Sub Fenvira_WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles Fenvira_WebBrowser1.DocumentCompleted
        Try
            ' The browser is resized to the body's full scroll size so that DrawToBitmap captures
            ' the whole page rather than the visible part; a page 1200 wide and 5000 tall gives a
            ' 1200x5000 bitmap.
            Dim ScrollLengthY As Integer = Fenvira_WebBrowser1.Document.Body.ScrollRectangle.Height
            Dim ScrollLengthX As Integer = Fenvira_WebBrowser1.Document.Body.ScrollRectangle.Width

            Fenvira_WebBrowser1.Size = New Size(ScrollLengthX, ScrollLengthY)

            Dim bmp As Bitmap = New Bitmap(ScrollLengthX, ScrollLengthY)

            Fenvira_WebBrowser1.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))

            ' The earlier capture is disposed before it is replaced, so repeated captures do not
            ' keep old bitmaps alive.
            If picOutput.Image IsNot Nothing Then picOutput.Image.Dispose()
            picOutput.Image = bmp

            btnCapturePicture.Enabled = True
            btnSaveCapturedPicture.Enabled = True

        Catch ex As Exception
            btnCapturePicture.Enabled = True
            ' After a failed render the earlier image stays on screen, but Save is turned off.
            btnSaveCapturedPicture.Enabled = False

            MsgBox(GetText("The application was not able to capture the specified web page.", "Δεν ήταν δυνατόν να γίνει η συλλογή της εικόνας από την εφαρμογής"), MsgBoxStyle.Critical, GetText("Web Page Photographer", "Φωτογράφος ιστοσελίδων"))
        End Try
    End Sub

    Private Sub btnSaveCapturedPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCapturedPicture.Click
        Try
            Using sf As SaveFileDialog = New SaveFileDialog

                sf.Filter = "BMP file (*.bmp)|*.bmp"

                If sf.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' This button is enabled only after a successful render, so picOutput.Image is
                    ' set here.
                    picOutput.Image.Save(sf.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
                End If
            End Using
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub frmWebPagePhotographer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = GetText("Web Page Photographer", "Φωτογράφος ιστοσελίδων")
            btnCapturePicture.Text = GetText("Capture Picture", "Δημιουργία εικόνας")
            btnSaveCapturedPicture.Text = GetText("Save Captured Picture", "Αποθήκευση εικόνας")
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

End Class
