''' <summary>
''' Main window that opens the program's tools from a menu and switches the display language. On
''' load, the title is set to CurrentVersion and the menu captions are filled through GetText. Each
''' tool item creates a fresh form and shows it, while each language item sets CurrentLanguageID and
''' then relabels the menu. Every handler passes exceptions to HandleException instead of letting
''' them escape.
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = CurrentVersion
            ' Menu captions follow whatever CurrentLanguageID holds when the form loads.
            SetMenuTexts()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the menu texts in the current language.
    ''' </summary>
    Private Sub SetMenuTexts()
        ' Each GetText call takes the English text first and the Greek second; a menu item left
        ' out of this method keeps its designer caption after a language switch.
        mnuTools.Text = GetText("Tools", "Εργαλεία")
        mnuCanIGuessYourNumber.Text = GetText("Can I guess your Number?", "Μπορώ να μαντέψω τον αριθμό σου;")
        mnuSoftwareRemover.Text = GetText("Software Remover", "Κατάργηση εφαρμογών")
        mnuWebPagePhotographer.Text = GetText("Web Page Photographer", "Φωτογράφος ιστοσελίδων")
        mnuEnglishGreekDictionary.Text = GetText("English-Greek dictionary", "Αγγλοελληνικό λεξικό")
        mnuUnitsConvert.Text = GetText("Units converter", "Μετατροπέας μονάδων μέτρησης")
        mnuPeriodicTable.Text = GetText("Periodic Table Of The Elements", "Περιοδικός Πίνακας Χημικών Στοιχείων")
        mnuLanguage.Text = GetText("Language", "Γλώσσα")
    End Sub

    Private Sub mnuCanIGuessYourNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCanIGuessYourNumber.Click
        Try
            ' A new instance is made on every click and Show does not wait, so clicking again
            ' opens another window of the same tool.
            Dim f As New frmCanIGuessYourNumber
            f.Show()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub mnuSoftwareRemover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSoftwareRemover.Click
        Try
            Dim f As New frmSoftwareRemover
            f.Show()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub mnuWebPagePhotographer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebPagePhotographer.Click
        Try
            Dim f As New frmWebPagePhotographer
            f.Show()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub mnuEnglishGreekDictionary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnglishGreekDictionary.Click
        Try
            Dim f As New frmEnglishGreekDictionary
            f.Show()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub mnuUnitsConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnitsConvert.Click
        Try
            Dim f As New frmUnitsConvert
            f.Show()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub mnuPeriodicTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPeriodicTable.Click
        Try
            Dim f As New frmPeriodicTableOfTheElements
            f.Show()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub mnuEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnglish.Click
        Try
            ' The language must be set before SetMenuTexts runs, since GetText reads it; only this
            ' form's menu is relabelled here.
            CurrentLanguageID = English
            SetMenuTexts()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub mnuGreek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGreek.Click
        Try
            CurrentLanguageID = Greek
            SetMenuTexts()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

End Class
