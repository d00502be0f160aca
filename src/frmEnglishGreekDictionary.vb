Imports system.IO


Partial Public Class frmEnglishGreekDictionary
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lsvResult As System.Windows.Forms.ListView
    Friend WithEvents txtWord As System.Windows.Forms.TextBox
    Friend WithEvents btnFindTranslation As System.Windows.Forms.Button

    ''' <summary>
    ''' Two-dimensional table of English words and their Greek equivalents, filled from
    ''' EnglishGreekDictionary.txt when the form loads.
    ''' </summary>
    Private EngGreDict(,) As String

#End Region

    Private Sub frmEnglishGreekDictionary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = GetText("English-Greek dictionary", "Αγγλοελληνικό λεξικό")
            btnFindTranslation.Text = GetText("Find translation", "Βρες μετάφραση")
            lsvResult.Columns.Add(GetText("English", "Αγγλικά"), 150)
            lsvResult.Columns.Add(GetText("Greek", "Ελληνικά"), 190)

            ' Each line of the data file is an English word, a tab and its Greek equivalent.
            Dim Lines() As String = File.ReadAllLines(Path.Combine(ApplicationPath, "EnglishGreekDictionary.txt"))
            ReDim EngGreDict(Lines.Length - 1, 1)
            For i As Integer = 0 To Lines.Length - 1
                Dim Words() As String = Lines(i).Split(ControlChars.Tab)
                EngGreDict(i, 0) = Words(0)
                EngGreDict(i, 1) = Words(1)
            Next
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists each entry whose English word starts with the typed word, ignoring case.
    ''' </summary>
    Private Sub btnFindTranslation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindTranslation.Click
        Try
            lsvResult.Items.Clear()
            For i As Integer = 0 To EngGreDict.GetUpperBound(0)
                If EngGreDict(i, 0).StartsWith(txtWord.Text, StringComparison.OrdinalIgnoreCase) Then
                    lsvResult.Items.Add(EngGreDict(i, 0)).SubItems.Add(EngGreDict(i, 1))
                End If
            Next
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

End Class
