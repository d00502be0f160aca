Imports System.ComponentModel

''' <summary>
''' Adds clipboard, font-style, highlight, replace and focus-colour helpers to RichTextBox.
''' </summary>
Public Class Fenvira_RichTextBox
    Inherits RichTextBox

    ''' <summary>
    ''' Passed as the copy flag of Clipboard.SetDataObject; True keeps copied data on the clipboard
    ''' after the application exits.
    ''' </summary>
    Private m_AvailableAfterTheEndOfThisApplication As Boolean = True
    Private m_ActiveControlColor As Color = Color.LightYellow
    Private m_NotActiveControlColor As Color = SystemColors.Window
    Private m_ActiveControlColorEnable As Boolean = True

    Public Property Fenvira_Clipboard_AvailableAfterTheEndOfThisApplication() As Boolean
        Get
            Return m_AvailableAfterTheEndOfThisApplication
        End Get
        Set(ByVal Value As Boolean)
            m_AvailableAfterTheEndOfThisApplication = Value
        End Set
    End Property

    Public Sub Fenvira_Clipboard_Paste()
        ' RTF is preferred over plain text, and with neither format present nothing is pasted.
        ' Text is requested with conversion allowed, so other text formats also qualify.
        Dim iData As IDataObject = Clipboard.GetDataObject()

        ' Determine if the data format is rtf or if there is plain text data in iData
        If iData.GetDataPresent(DataFormats.Rtf, False) Then

            ' Yes a rtf string is in the clipboard, paste into selected text area.
            Me.SelectedRtf = iData.GetData(DataFormats.Rtf).ToString

        ElseIf iData.GetDataPresent(DataFormats.Text, True) Then

            Me.SelectedText = iData.GetData(DataFormats.Text, True).ToString

        End If
    End Sub

    Public Sub Fenvira_Clipboard_Copy()
        ' To Copy Rich Text to Clipboard Object.SelectclassRTBCls.RTF = object.Selectionlength
        ' Or With .text if SelectionLength = 0
        Dim RtfSelect As String
        Dim TextSelect As String
        ' With no selection the whole document is copied.
        If Me.SelectionLength > 0 Then
            RtfSelect = Me.SelectedRtf
            TextSelect = Me.SelectedText
        Else
            RtfSelect = Me.Rtf
            TextSelect = Me.Text
        End If

        Dim iData = New DataObject

        ' Put text into data object if length
        If RtfSelect.Length > 0 Then
            iData.SetData(DataFormats.Rtf, RtfSelect)
        End If

        If TextSelect.Length > 0 Then
            iData.SetData(DataFormats.Text, TextSelect)
        End If

        'This step is required to persist the data after the application closes
        Clipboard.SetDataObject(iData, m_AvailableAfterTheEndOfThisApplication)
    End Sub

    Public Sub Fenvira_Clipboard_Cut()
        Dim RtfSelect As String
        Dim TextSelect As String
        If Me.SelectionLength > 0 Then
            RtfSelect = Me.SelectedRtf
            TextSelect = Me.SelectedText
        Else
            RtfSelect = Me.Rtf
            TextSelect = Me.Text
        End If

        Dim iData = New DataObject

        ' Put text into data object if length
        If RtfSelect.Length > 0 Then
            iData.SetData(DataFormats.Rtf, RtfSelect)
        End If

        If TextSelect.Length > 0 Then
            iData.SetData(DataFormats.Text, TextSelect)
        End If

        'This step is required to persist the data after the application closes
        Clipboard.SetDataObject(iData, m_AvailableAfterTheEndOfThisApplication)

        ' With no selection the whole document goes to the clipboard, but only the empty selection
        ' is cleared, so the text stays.
        Me.SelectedText = ""

    End Sub

    '-------------------------------------------------------------
    ' ----- Selected Font Change -----
    '-------------------------------------------------------------

    Public Sub Fenvira_Selected_Font_BoldChange()
        ' SelectionFont is Nothing when the selection mixes fonts; such a selection first takes
        ' the control's Font. Each style bit is added at most once, so += gives the same
        ' result as Or. Only the named style flips and the others are carried over.
        If Me.SelectionFont Is Nothing Then Me.SelectionFont = Me.Font
        Dim NewStyle As FontStyle = FontStyle.Regular
        If Not Me.SelectionFont.Bold Then
            NewStyle += FontStyle.Bold
        End If
        If Me.SelectionFont.Italic Then
            NewStyle += FontStyle.Italic
        End If
        If Me.SelectionFont.Underline Then
            NewStyle += FontStyle.Underline
        End If
        If Me.SelectionFont.Strikeout Then
            NewStyle += FontStyle.Strikeout
        End If
        ' The new font keeps the selection's family and size.
        Me.SelectionFont = New Font(Me.SelectionFont, NewStyle)
    End Sub

    Public Sub Fenvira_Selected_Font_ItalicChange()
        If Me.SelectionFont Is Nothing Then Me.SelectionFont = Me.Font
        Dim NewStyle As FontStyle = FontStyle.Regular
        If Me.SelectionFont.Bold Then
            NewStyle += FontStyle.Bold
        End If
        If Not Me.SelectionFont.Italic Then
            NewStyle += FontStyle.Italic
        End If
        If Me.SelectionFont.Underline Then
            NewStyle += FontStyle.Underline
        End If
        If Me.SelectionFont.Strikeout Then
            NewStyle += FontStyle.Strikeout
        End If
        Me.SelectionFont = New Font(Me.SelectionFont, NewStyle)
    End Sub

    Public Sub Fenvira_Selected_Font_UnderlineChange()
        If Me.SelectionFont Is Nothing Then Me.SelectionFont = Me.Font
        Dim NewStyle As FontStyle = FontStyle.Regular
        If Me.SelectionFont.Bold Then
            NewStyle += FontStyle.Bold
        End If
        If Me.SelectionFont.Italic Then
            NewStyle += FontStyle.Italic
        End If
        If Not Me.SelectionFont.Underline Then
            NewStyle += FontStyle.Underline
        End If
        If Me.SelectionFont.Strikeout Then
            NewStyle += FontStyle.Strikeout
        End If
        Me.SelectionFont = New Font(Me.SelectionFont, NewStyle)
    End Sub

    Public Sub Fenvira_Selected_Font_StrikeoutChange()
        If Me.SelectionFont Is Nothing Then Me.SelectionFont = Me.Font
        Dim NewStyle As FontStyle = FontStyle.Regular
        If Me.SelectionFont.Bold Then
            NewStyle += FontStyle.Bold
        End If
        If Me.SelectionFont.Italic Then
            NewStyle += FontStyle.Italic
        End If
        If Me.SelectionFont.Underline Then
            NewStyle += FontStyle.Underline
        End If
        If Not Me.SelectionFont.Strikeout Then
            NewStyle += FontStyle.Strikeout
        End If
        Me.SelectionFont = New Font(Me.SelectionFont, NewStyle)
    End Sub

    Public Sub Fenvira_Selected_Font_Regular()
        ' The selection keeps its family and size; one of mixed fonts takes the control's Font.
        Me.SelectionFont = New Font(If(Me.SelectionFont, Me.Font), FontStyle.Regular)
    End Sub

    '-------------------------------------------------------------
    ' ----- Same as BackColor [RECOMMENDED] -----
    '-------------------------------------------------------------

    Public Sub Fenvira_SelectionBackColor(ByVal BackColor As Drawing.Color)

        ' Adds BackColor to the selection's colour table, removes every existing \highlight
        ' control word from the selected RTF, and puts one \highlight for the new entry in front
        ' of the text.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim m As Integer
        Dim n As Integer
        Dim hl As Integer
        Dim hlstr As String
        Dim newstrRTFBuilder As System.Text.StringBuilder
        Dim origstrRTF As String
        Dim newstrRTF As String
        Dim newstr As String

        If Me.SelectedText Is Nothing Then Exit Sub

        'keep in the string only what comes up to the font table's }}
        newstrRTFBuilder = New System.Text.StringBuilder
        origstrRTF = Me.SelectedRtf
        n = 0
        ' The font table is expected to end at the first "}}". Everything up to it is kept as is.
        j = InStr(1, origstrRTF, "}}")
        newstrRTFBuilder.Append(Mid(origstrRTF, 1, j + 1))
        k = InStr(j, origstrRTF, "{\colortbl")
        If k = 0 Then
            'There is no colour table, so create one
            newstrRTFBuilder.Append("{\colortbl ;")
            ' With no colour table one is started with the empty auto entry, so the new colour
            ' takes index 1.
            i = j
            n = 1
        Else
            'Take the colour table
            i = InStr(k, origstrRTF, "}")
            ' i stops just before the colour table's closing brace, so that brace is not copied.
            i = i - 1
            hlstr = Mid(origstrRTF, j + 2, i - j - 1)
            'Count the colours there are
            For j = 1 To hlstr.Length
                ' Each entry ends in ";", so the count is the index the new colour gets. Example:
                ' "{\colortbl ;\red255\green0\blue0;}" holds two semicolons, so the new colour is
                ' number 2.
                If Mid(hlstr, j, 1) = ";" Then n = n + 1
            Next
            newstrRTFBuilder.Append(hlstr)
        End If
        'Add the wanted colour to the colour table
        newstrRTFBuilder.Append("\red" & Trim(BackColor.R.ToString))
        newstrRTFBuilder.Append("\green" & Trim(BackColor.G.ToString))
        newstrRTFBuilder.Append("\blue" & Trim(BackColor.B.ToString))
        newstrRTFBuilder.Append(";")
        newstrRTFBuilder.Append("}")

        'Put the colour in the string
        newstrRTFBuilder.Append("\highlight" & Trim(n.ToString))

        '-- Take what comes after the colour table
        'keep in the string whatever follows
        newstr = Mid(origstrRTF, i + 2, origstrRTF.Length - i - 1)

        '--- Now remove all the colour information from the rest of the string
        m = 1
        ' newstr starts after the colour table's closing brace. The loop copies it while dropping
        ' each "\highlight" word and its number.
        Do While True
            k = InStr(m, newstr, "\highlight")
            If k = 0 Then
                'Went through it all
                newstrRTFBuilder.Append(Mid(newstr, m, newstr.Length - m))
                Exit Do
            End If
            'Skip past the \highlight word
            hl = k + 9
            'Go on to the first space
            Do
                ' hl starts on the final "t" of "\highlight". At least one following character is
                ' skipped as a digit, then the remaining digits, and a trailing space is taken
                ' too. Example: "\highlight2 abc" keeps only "abc".
                hl = hl + 1
                If Mid(newstr, hl + 1, 1) = " " Then
                    'Drop the space after the highlight number
                    hl = hl + 1
                    Exit Do
                End If
            Loop While InStr(1, "0123456789", Mid(newstr, hl + 1, 1)) <> 0
            'copy the selected code
            newstrRTFBuilder.Append(Mid(newstr, m, k - m))
            'Set m past the end of the word
            m = hl + 1
        Loop
        newstrRTF = newstrRTFBuilder.ToString

        'Put it all into the rich text box
        Me.SelectedRtf = newstrRTF

    End Sub

    '-----------------------------------------------------------------------
    ' ----- Searchs and change all words to a specific BackColor -----
    '-----------------------------------------------------------------------

    Public Sub Fenvira_FindAndChangeBackColor(ByVal SearchText As String, ByVal BackColor As Drawing.Color, _
                                           ByVal MatchCase As Boolean, ByVal WholeWords As Boolean)
        If SearchText Is Nothing Then Exit Sub
        Me.SuspendLayout()
        Dim pos As Integer
        Dim TheseRichTextBoxFinds As RichTextBoxFinds
        Dim varStart As Integer = 0
        ' Select Case True takes the first Case that holds, so the combined case must stay first.
        Select Case True
            Case MatchCase And WholeWords
                TheseRichTextBoxFinds = RichTextBoxFinds.MatchCase Or RichTextBoxFinds.WholeWord
            Case MatchCase
                TheseRichTextBoxFinds = RichTextBoxFinds.MatchCase
            Case WholeWords
                TheseRichTextBoxFinds = RichTextBoxFinds.WholeWord
            Case Else
                TheseRichTextBoxFinds = RichTextBoxFinds.None
        End Select
        Dim lenstr As Integer = SearchText.Length
        Do
            ' Each match is selected, and Fenvira_SelectionBackColor then recolours it.
            pos = Find(SearchText, varStart, TheseRichTextBoxFinds)
            If pos > -1 Then
                'Change color
                Me.Select(pos, lenstr)
                Me.Fenvira_SelectionBackColor(BackColor)
            End If
            ' The next search begins after the match.
            varStart = pos + lenstr
        Loop While pos > -1
        Me.ResumeLayout()
    End Sub

    '-----------------------------------------------------------------------
    ' ----- Backcolor while the control is active -----
    '------------------------------------------------------------------------
    <Category("Fenvira Extensions"), _
    Description("The color to display the control when the user activate it")> _
    Public Property Fenvira_ActiveControlColor() As Color
        Get
            Return m_ActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_ActiveControlColor = Value
        End Set
    End Property

    <Category("Fenvira Extensions"), _
    Description("The color to display the control when the user deactivate it")> _
    Public Property Fenvira_NotActiveControlColor() As Color
        Get
            Return m_NotActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_NotActiveControlColor = Value
        End Set
    End Property

    <Category("Fenvira Extensions"), _
    Description("If true, the properties Fenvira_ActiveControlColor and Fenvira_NotActiveControlColor are active"), _
    DefaultValueAttribute(True)> _
    Public Property Fenvira_ActiveControlColorEnable() As Boolean
        Get
            Return m_ActiveControlColorEnable
        End Get
        Set(ByVal Value As Boolean)
            m_ActiveControlColorEnable = Value
        End Set
    End Property

    ''' <summary>
    ''' Focus colouring works only while enabled, and a changed colour shows from the next Enter.
    ''' </summary>
    Private Sub Fenvira_ActiveControlColor_Paint()
        If m_ActiveControlColorEnable Then Me.BackColor = Fenvira_ActiveControlColor
    End Sub

    Private Sub Fenvira_NotActiveControlColor_Paint()
        If m_ActiveControlColorEnable Then Me.BackColor = Fenvira_NotActiveControlColor
    End Sub

    '-----------------------------------------------------------------------
    ' ----- Replace Text -----
    '-----------------------------------------------------------------------

    Public Sub Fenvira_ReplaceText(ByVal searchString As String, ByVal replaceString As String)
        Dim startIndex As Integer = -1
        Dim searchStart As Integer = 0
        Dim endIndex As Integer = Me.TextLength

        ' A reverse search gives the start of the last match. The loop runs while the next start
        ' does not pass it.
        Dim i As Integer = Me.Find(searchString, 0, endIndex, RichTextBoxFinds.Reverse)

        Do While (searchStart <= i)
            startIndex = Me.Find(searchString, searchStart, endIndex, RichTextBoxFinds.None)
            If startIndex < 0 Then Exit Do
            ' The match is selected, so only that match is replaced.
            Me.Select(startIndex, searchString.Length)
            Me.SelectedText = replaceString
            ' The next search begins after the replacement. Example: replacing "cat" with "tiger"
            ' at 4 continues from 9.
            searchStart = startIndex + replaceString.Length
            endIndex = Me.TextLength
            ' The text length has changed, so the end and the last match are found again.
            i = Me.Find(searchString, 0, endIndex, RichTextBoxFinds.Reverse)
        Loop
    End Sub

    Private Sub Fenvira_RichTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Fenvira_ActiveControlColor_Paint()
    End Sub

    Private Sub Fenvira_RichTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Fenvira_NotActiveControlColor_Paint()
    End Sub

    ''' <summary>
    ''' The whole document stays selected afterwards.
    ''' </summary>
    Public Sub Fenvira_ResetBackColorForAllTheDocument(ByVal BackColorDefault As Color)
        Me.SelectAll()
        Fenvira_SelectionBackColor(BackColorDefault)
    End Sub

End Class
