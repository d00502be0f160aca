Imports system.IO
Imports System.Runtime.Serialization.Formatters.Binary


Partial Public Class frmEnglishGreekDictionary
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lsvResult As System.Windows.Forms.ListView
    Friend WithEvents txtWord As System.Windows.Forms.TextBox
    Friend WithEvents btnFindTranslation As System.Windows.Forms.Button

    ''' <summary>
    ''' Two-dimensional table of English words and their Greek equivalents; it stays Nothing until
    ''' something assigns it.
    ''' </summary>
    Private EngGreDict(,) As String

#End Region


End Class
