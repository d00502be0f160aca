''' <summary>
''' Plays a number-guessing trick on a 10-by-10 grid of labels. The player picks a number from 1 to
''' 100, and the form shows seven sets in turn, where set n holds every number whose binary digit
''' worth 2^(n-1) is 1. Each number's 7-digit binary string is built once at load, and each button
''' click advances intPage and calls Page to redraw the grid. A "see it" click adds the first number
''' shown, which is always 2^(n-1), into intAnswer, so the confirmed bits add up to the chosen
''' number. After the seventh set, ShowAnswer reports the total and resets the state for another
''' round.
''' </summary>
Public Class frmCanIGuessYourNumber

    ''' <summary>
    ''' Indices 0 to 99 hold the grid labels created in CreateLabel.
    ''' </summary>
    Dim Lbl(100) As Label
    ''' <summary>
    ''' strBase2(i) is the 7-character binary form of i for i from 1 to 100, most significant digit
    ''' first; slot 0 is left unset.
    ''' </summary>
    Dim strBase2(101) As String
    ''' <summary>
    ''' Is 0 between rounds, 1 to 7 while a set is shown, and 8 only briefly when the last answer
    ''' triggers the result.
    ''' </summary>
    Dim intPage As Short = 0
    ''' <summary>
    ''' Accumulates the bit values of the sets the player confirms.
    ''' </summary>
    Dim intAnswer As Short

    Private Sub frmCanIGuessYourNumber_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Text = GetText("Can I guess your Number?", "Μπορώ να μαντέψω τον αριθμό σου;")
            btnPlay.Text = GetText("Play", "Παίξε")
            btnISeeIt.Text = GetText("I see it", "Το βλέπω")
            btnICanNotSeeIt.Text = GetText("I can not see it", "Δεν μπορώ να το δω")
            lblTitle.Text = GetText("Can I guess your Number?", "Μπορώ να μαντέψω τον αριθμό σου;")
            lblSubtitle.Text = GetText("You must select a number from 1 to 100 and the program is going to guess it. " & _
                                      "The application is going to display 7 sets of numbers and you have to click the " & _
                                      "button I SEE IT if you can see your number or the button I CAN NOT SEE IT if you " & _
                                      "can not see it.", "Πρέπει να επιλέξεις ένα αριθμό από το 1 μέχρι το 100 και το " & _
                                      "πρόγραμμα θα προσπαθήσει να το βρει. Το πρόγραμμα θα εμφανίσει 7 ομάδες " & _
                                      "αριθμών και θα πρέπει να πατήσεις στο κουμπί ΤΟ ΒΛΕΠΩ αν μπορείς να δεις τον " & _
                                      "αριθμό ή το κουμπί ΔΕΝ ΜΠΟΡΩ ΝΑ ΤΟ ΔΩ αν δεν τον βλέπεις.")

            ' The labels must exist before ClearLabel touches them, and strBase2 must be filled
            ' before Page reads it.
            CreateLabel()
            ClearLabel()
            CreateBase2()

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the digits from 64 down to 1, subtracting each power that fits. For example, 100
    ''' takes 64 (leaving 36), then 32 (leaving 4), then 4, giving "1100100". Only values up to 127
    ''' fit in seven digits.
    ''' </summary>
    Private Function ConvertTo2Base(ByVal intNumber As Short) As String
        Dim i As Short
        Dim res As String = ""

        Try
            For i = 6 To 0 Step -1
                If intNumber >= 2 ^ i Then
                    intNumber -= CShort(2 ^ i)
                    res = res & "1"
                Else
                    res = res & "0"
                End If
            Next
        Catch ex As Exception
            HandleException(ex)
        End Try

        Return res

    End Function

    Private Sub ClearLabel()

        Try
            Dim i As Short

            For i = 0 To 99
                Lbl(i).Text = ""
            Next

            ' No set has more than 50 members (set 1 holds the 50 odd numbers), so labels 50 to 99
            ' are hidden while the first 50 stay visible as blank boxes.
            For i = 50 To 99
                Lbl(i).Visible = False
            Next

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Private Sub FillLabel(ByVal intNumber As Short, ByVal intPosition As Short)

        Try
            Lbl(intPosition).Text = CStr(intNumber)
            Lbl(intPosition).Visible = True
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the style of Lbl(0) onto the other 99 labels and numbers them 1 to 100.
    ''' </summary>
    Private Sub CreateLabel()
        Dim i As Short

        Try
            Lbl(0) = New Label
            Me.Controls.Add(Lbl(0))

            With Lbl(0)
                .Visible = True
                .Text = CStr(1)
                .BorderStyle = BorderStyle.FixedSingle
                Dim myFont As New Font("Microsoft Sans Serif", 16)
                .Height = 52
                .Width = 52
                .AutoSize = False
                .Font = myFont
                .BackColor = Color.White
                .ForeColor = Color.RoyalBlue
                .Top = 10
                .Left = 10
                .TextAlign = ContentAlignment.MiddleCenter
            End With

            For i = 1 To 99
                Lbl(i) = New Label
                With Lbl(i)
                    Me.Controls.Add(Lbl(i))
                    .BorderStyle = Lbl(0).BorderStyle
                    .AutoSize = False
                    .Font = Lbl(0).Font
                    .Height = Lbl(0).Height
                    .Width = Lbl(0).Width
                    .TextAlign = Lbl(0).TextAlign
                    .BackColor = Lbl(0).BackColor
                    .ForeColor = Lbl(0).ForeColor
                    .Text = CStr(i + 1)
                    .Visible = True
                    ' Each label sits 62 pixels to the right of the one before. When i is a
                    ' multiple of 10, the label starts a new row 62 pixels lower at the left edge,
                    ' so Lbl(10) lands at Top 72, Left 10.
                    .Top = Lbl(i - 1).Top
                    .Left = Lbl(i - 1).Left + Lbl(i - 1).Width + 10

                    If i Mod 10 = 0 Then
                        .Top = Lbl(i - 1).Top + Lbl(i - 1).Height + 10
                        .Left = Lbl(0).Left
                    End If
                End With
            Next

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Private Sub CreateBase2()
        Dim i As Short

        Try
            For i = 1 To 100
                strBase2(i) = ConvertTo2Base(i)
            Next
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Private Sub ShowAnswer()

        Try
            lblMessage.Visible = True

            ' 0 means no set was confirmed. Above 100 means a combination no number in range
            ' produces, such as seven yes answers giving 127.
            If intAnswer = 0 Or intAnswer > 100 Then

                lblMessage.Text = GetText("You did not answered correctly" & vbCrLf & "for the 7 sets of numbers", "Δεν απάντησες σωστά" & vbCrLf & "για τις 7 ομάδες αριθμών")

            Else

                lblMessage.Text = GetText("The number is " & CStr(intAnswer), "Ο αριθμός είναι " & CStr(intAnswer))

            End If

            ' intPage was already reset by Page, so this completes the reset for the next round.
            intAnswer = 0
            btnPlay.Enabled = True
            btnISeeIt.Enabled = False
            btnICanNotSeeIt.Enabled = False

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Private Sub Page()
        Dim i As Short
        Dim j As Short = 0

        Try
            ClearLabel()
            lblMessage.Visible = False
            ' Reaching 8 means all seven sets were answered, so the result replaces another set.
            If intPage = 8 Then
                intPage = 0
                ClearLabel()
                ShowAnswer()
            Else
                lblMessage.Visible = True
                lblMessage.Text = GetText("Does the set number " & CStr(intPage) & vbCrLf & " have the number that you thought?", "Υπάρχει ο αριθμός που σκέφτηκες" & vbCrLf & "στην ομάδα νούμερο " & CStr(intPage))
                For i = 1 To 100
                    ' Set n reads the character at 7 - n, so set 1 checks the last digit (worth 1)
                    ' and set 7 the first (worth 64). Matches are packed into the grid from label
                    ' 0 in ascending order; set 3, for example, shows 4, 5, 6, 7, 12 and so on.
                    If strBase2(i).Substring(7 - intPage, 1) = "1" Then
                        FillLabel(i, j)
                        j += 1
                    End If
                Next
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click

        Try
            btnPlay.Enabled = False
            btnISeeIt.Enabled = True
            btnICanNotSeeIt.Enabled = True
            lblTitle.Visible = False
            lblSubtitle.Visible = False
            ' Moves from 0 to set 1; Play is re-enabled only by ShowAnswer, after intPage has gone
            ' back to 0.
            intPage += 1S
            Page()

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Private Sub btnISeeIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnISeeIt.Click

        Try
            ' Lbl(0) still holds the current set's first number, which equals its bit value (1, 2,
            ' 4 up to 64). It must be read before Page clears the grid.
            intAnswer += CShort(Val(Lbl(0).Text))
            intPage += 1S
            Page()
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Private Sub btnICanNotSeeIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnICanNotSeeIt.Click
        Try
            ' A no answer adds nothing and only advances to the next set.
            intPage += 1S
            Page()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

End Class
