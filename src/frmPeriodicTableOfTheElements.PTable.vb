' Builds display data for the 118 elements of a periodic table: label text, a colour per element,
' and a multi-line description of one element. Each method fetches an element's values by calling
' GetList_EData, which fills an info array and a colour-data array for one atomic number, and then
' reads fixed indices from them. Every mode name and caption is passed through GetText as an
' English and Greek pair. Errors in any method are passed to HandleException.
Partial Public Class frmPeriodicTableOfTheElements
    Inherits System.Windows.Forms.Form

#Region "PTable"
    Partial Public Class PTable
        ''' <summary>
        ''' Fills Data(1) to Data(118) with index 0 of the info array when Type is "Number" and
        ''' index 2 when it is "Letter". Any other Type leaves Data untouched, so Data must be
        ''' indexable up to 118.
        ''' </summary>
        Public Sub GetList_ELabels(ByVal Data As Object, ByVal Type As String)
            Try
                ' The same two arrays are refilled by GetList_EData on every pass through the
                ' loop.
                Dim EInfoArr(5), EColorArr(20) As Object

                For I As Integer = 1 To 118
                    GetList_EData(EInfoArr, EColorArr, I)

                    Select Case Type
                        Case "Number" : Data(I) = EInfoArr(0)
                        Case "Letter" : Data(I) = EInfoArr(2)
                    End Select
                Next
            Catch ex As Exception
                ' An exception stops the loop, so entries already written before the failing
                ' element stay in Data.
                HandleException(ex)
            End Try
        End Sub
        ''' <summary>
        ''' Type is compared with GetText results, so the mode string must match the caption text
        ''' GetText returns. Value is the threshold used by the Phase and Density modes.
        ''' </summary>
        Public Sub GetList_EColors(ByVal Data As Object, ByVal Type As String, ByVal Value As Integer)
            Try
                Dim EInfoArr(5), EColorArr(20) As Object

                For I As Byte = 1 To 118
                    GetList_EData(EInfoArr, EColorArr, I)

                    Select Case Type

                        Case GetText("None", "Κανένα")
                            ' The Control colour is converted to an OLE integer, so Data holds the
                            ' same kind of value that RGB returns.
                            Data(I) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control))

                        Case GetText("Group", "Ομάδα")
                            ' These number sets repeat the ones in GetGroup, so each colour lines
                            ' up with a category name there. Lanthanides and actinides share the
                            ' same orange.
                            Select Case CInt(EInfoArr(0))
                                Case 1, 6, 7, 8, 15, 16, 34 : Data(I) = RGB(0, 192, 0)
                                Case 2, 10, 18, 36, 54, 86 : Data(I) = RGB(192, 64, 0)
                                Case 9, 17, 35, 53, 85 : Data(I) = RGB(255, 0, 255)
                                Case 3, 11, 19, 37, 55, 87 : Data(I) = RGB(128, 128, 255)
                                Case 4, 12, 20, 38, 56, 88 : Data(I) = RGB(255, 0, 0)
                                Case 5, 14, 32, 33, 51, 52, 84 : Data(I) = RGB(128, 64, 0)
                                Case 13, 31, 49, 50, 81, 82, 83, 113, 114, 115, 116 : Data(I) = RGB(128, 128, 0)
                                Case 21 To 30, 39 To 48, 72 To 80, 104 To 112 : Data(I) = RGB(255, 255, 0)
                                Case 57 To 71 : Data(I) = RGB(255, 128, 0)
                                Case 89 To 103 : Data(I) = RGB(255, 128, 0)
                                Case Else : Data(I) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control))
                            End Select

                        Case GetText("Phase", "Φάση")
                            ' Indices 2 and 3 are the values GetList_Info labels as melting and
                            ' boiling point. Both must be numeric; otherwise the element gets the
                            ' Control colour.
                            If IsNumeric(EColorArr(2)) And IsNumeric(EColorArr(3)) Then
                                Data(I) = RGB(0, 53, 98)
                            Else
                                Data(I) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control))
                                ' Skipping ahead avoids comparing non-numeric text with Value.
                                Continue For
                            End If
                            ' The boiling check runs second, so it overrides the melting check.
                            ' For example, melting 1538 and boiling 2862 with Value 2000 gives
                            ' RGB(27, 80, 180).
                            If EColorArr(2) <= Value Then Data(I) = RGB(27, 80, 180)
                            If EColorArr(3) <= Value Then Data(I) = RGB(192, 192, 255)

                        Case GetText("Density", "Πυκνότητα")
                            If IsNumeric(EColorArr(1)) Then
                                Data(I) = RGB(128, 128, 255)
                            Else
                                Data(I) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control))
                                Continue For
                            End If
                            ' Equal values keep the base colour. For example, 0.97 with Value 1
                            ' gets the lighter colour.
                            If EColorArr(1) < Value Then Data(I) = RGB(192, 192, 255)
                    End Select
                Next
            Catch ex As Exception
                HandleException(ex)
            End Try
        End Sub
        Public Function GetList_Info(ByVal T As Byte) As String
            Try
                ' A separate PTable instance does the lookup, and only the low indices of the
                ' oversized arrays are read.
                Dim PT As New PTable
                Dim EInfoArr(118), EColorArr(118) As Object

                PT.GetList_EData(EInfoArr, EColorArr, T)

                ' The lines are joined with vbCrLf. The category line comes from GetGroup rather
                ' than from the arrays.
                Return GetText("Number:                ", "Αριθμός:               ") & EInfoArr(0) & vbCrLf & _
                       GetText("Name:                  ", "Όνομα:                 ") & EInfoArr(1) & vbCrLf & _
                       GetText("Symbol:                ", "Σύμβολο:               ") & EInfoArr(2) & vbCrLf & _
                       GetText("Electron Config.:      ", "Ρύθμιση ηλεκτρονίου:   ") & EInfoArr(3) & vbCrLf & _
                       GetText("Group                  ", "Ομάδα:                 ") & GetGroup(T) & vbCrLf & _
                       GetText("Density                ", "Πυκνότητα:             ") & EColorArr(1) & vbCrLf & _
                       GetText("Melting Point:         ", "Σημείο τήξης:          ") & EColorArr(2) & vbCrLf & _
                       GetText("Boiling Point:         ", "Σημείο βρασμού:        ") & EColorArr(3)
            Catch ex As Exception
                HandleException(ex)
            End Try
            ' Reached only after an exception, so a failed lookup yields an empty string.
            Return ""
        End Function
        ''' <summary>
        ''' Maps an atomic number to a category caption. Numbers outside every list, for example
        ''' 117, 118 or 0, return "".
        ''' </summary>
        Private Function GetGroup(ByVal T As Byte) As String
            Try
                Select Case T
                    Case 1, 6, 7, 8, 15, 16, 34 : Return GetText("Non-Metal", "Αμέταλλα")
                    Case 2, 10, 18, 36, 54, 86 : Return GetText("Noble Gas", "Ευγενή Αέρια")
                    Case 9, 17, 35, 53, 85 : Return GetText("Halogen", "Αλογόνα")
                    Case 3, 11, 19, 37, 55, 87 : Return GetText("Alkali Metal", "Αλκάλια")
                    Case 4, 12, 20, 38, 56, 88 : Return GetText("Alkaline Earth Metal", "Αλκαλικές γαίες")
                    Case 5, 14, 32, 33, 51, 52, 84 : Return GetText("Metalloid", "Μεταλλοειδή")
                    Case 13, 31, 49, 50, 81 To 83, 113 To 116 : Return GetText("Other Metal", "Άλλα μέταλλα")
                    Case 21 To 30, 39 To 48, 72 To 80, 104 To 112 : Return GetText("Transition Metal", "Στοιχεία μετάπτωσης")
                    Case 57 To 71 : Return GetText("Lanthanide Series", "Λανθανίδες")
                    Case 89 To 103 : Return GetText("Actinide Series", "Ακτινίδες")
                    Case Else : Return ""
                End Select
            Catch ex As Exception
                HandleException(ex)
            End Try
            Return ""
        End Function
    End Class
#End Region

End Class
