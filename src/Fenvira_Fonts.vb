Imports System.Drawing.Text
''' <summary>
''' Thin wrappers over System.Drawing for listing installed font families and loading a font from a
''' file.
''' </summary>
Public Class Fenvira_Fonts

    ''' <summary>
    ''' The collections of the fonts loaded from files, kept so that each returned Font lives on.
    ''' </summary>
    Private my_fontcolls As New List(Of PrivateFontCollection)

    ''' <summary>
    ''' Get a collection containing all fonts available on the system.
    ''' </summary>
    ''' <returns>A collection object containing all fonts are available on the system</returns>
    Public Function Fenvira_GetAllInstalledFonts() As Collection

        'declaring variables
        Dim i As Integer
        Dim my_col As New Collection
        Dim mycoll As FontFamily()
        Dim fonts As New InstalledFontCollection

        'getting system fonts
        mycoll = fonts.Families

        'performing loop to build the collection
        For i = 0 To mycoll.Length - 1
            ' Only the family name strings are stored, and the VB Collection is 1-based, so the
            ' first name is my_col(1).
            my_col.Add(mycoll(i).Name)
        Next i
        fonts.Dispose()

        'returning the collection
        Return my_col

    End Function

    ''' <summary>
    ''' Gets the font stored in a file.
    ''' This function is useful if you saved a font in a file and you wanted to use it.
    ''' </summary>
    ''' <param name="FileName">File name (with path) containing the desired font</param>
    ''' <param name="FontSize">Size of the font</param>
    ''' <param name="MyFontStyle">Style of the font</param>
    ''' <returns>A font loaded form the file</returns>
    Public Function Fenvira_GetFontFromFile(ByVal FileName As String, ByVal FontSize As Integer, ByVal MyFontStyle As FontStyle) As Font

        'declaring variables
        Dim my_fontcoll As New PrivateFontCollection
        ' Only the first family is used, so other families in a multi-family file are ignored; a
        ' file that yields no family makes Families(0) throw.
        Dim fnm As FontFamily

        'adding the file to the font collection
        my_fontcoll.AddFontFile(FileName)
        my_fontcolls.Add(my_fontcoll)

        'getting the first family from the collection 
        fnm = my_fontcoll.Families(0)

        'loading and returning the desired font
        Return New Font(fnm, FontSize, MyFontStyle, GraphicsUnit.Point)

    End Function

End Class
