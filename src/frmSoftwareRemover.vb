''' <summary>
''' Lists installed programs found under the machine-wide Uninstall registry key and runs the
''' uninstall command of the selected one. RegReader walks each subkey and stages its values in the
''' form's fields. Populate_Array copies those values into an Element and appends it to MainApplist,
''' but only when the subkey has both a display name and an uninstall string. RefreshApplications
''' then points Main_app_list at that same list and fills the list box in the same order, so a list
''' box index doubles as the index into Main_app_list. The selection and uninstall handlers depend
''' on that shared index.
''' </summary>
Public Class frmSoftwareRemover
    Dim UninstallKeyPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
    Dim xkey As String
    Dim MainApplist As New ArrayList
    Dim Main_app_list As New ArrayList
    Dim DispIcon As String
    Dim DispName As String
    Dim DispVersion As String
    Dim Publisher As String
    Dim RegComp As String
    Dim InstallLoc As String
    Dim UnistalStr As String
    Structure Element
        Dim key As String
        Dim DisplayIcon As String
        Dim DisplayName As String
        Dim DispVersion As String
        Dim Publisher As String
        Dim RegCompany As String
        Dim InstallLocation As String
        Dim UnistallString As String
    End Structure
    ''' <summary>
    ''' Element is a Structure, so each Add stores a boxed copy; overwriting this one reusable
    ''' instance for the next subkey leaves earlier entries unchanged.
    ''' </summary>
    Dim item As New Element

    Private Sub frmSoftwareRemover_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GetText("Software Remover", "Κατάργηση εφαρμογών")
        lblPrograms.Text = GetText("Programs", "Εφαρμογές")
        lblApplicationName.Text = GetText("Application Name", "Όνομα εφαρμογής")
        lblVersion.Text = GetText("Version", "Έκδοση")
        lblPublisher.Text = GetText("Publisher", "Εκδότης")
        lblPath.Text = GetText("Path", "Διαδρομή")
        btnUninstall.Text = GetText("Uninstall", "Απεγκατάσταση")
        btnRefreshList.Text = GetText("Refresh list", "Ανανέωση λίστας")
        RefreshApplications()
    End Sub

    Private Sub Populate_Array()
        ' Both fields must be non-empty: a subkey with a DisplayName but no UnInstallString is
        ' skipped, since there would be nothing to run.
        If DispName <> "" And UnistalStr <> "" Then
            item.key = xkey
            item.DisplayIcon = DispIcon
            item.DisplayName = DispName
            item.DispVersion = DispVersion
            item.Publisher = Publisher
            item.RegCompany = RegComp
            item.InstallLocation = InstallLoc
            item.UnistallString = UnistalStr
            MainApplist.Add(item)
        End If
    End Sub

    Private Sub RegReader()
        Dim RegKey, regsubkey As Microsoft.Win32.RegistryKey
        Dim SubKeyNames As String()
        Try
            ' The key is opened read-only; if it is absent, OpenSubKey returns Nothing and the
            ' next line throws, which is caught and shown.
            regsubkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(UninstallKeyPath)
            SubKeyNames = regsubkey.GetSubKeyNames()

            ' The loop variable is the class field xkey, which is how Populate_Array learns the
            ' current subkey name.
            For Each xkey In SubKeyNames
                RegKey = (regsubkey.OpenSubKey(xkey))
                ' The "" default means a missing value reads as an empty string rather than
                ' Nothing. An exception on any subkey ends the loop and keeps the entries read so
                ' far.
                DispIcon = RegKey.GetValue("DisplayIcon", "")
                DispName = RegKey.GetValue("DisplayName", "")
                DispVersion = RegKey.GetValue("DisplayVersion", "")
                Publisher = RegKey.GetValue("Publisher", "")
                RegComp = RegKey.GetValue("RegCompany", "")
                InstallLoc = RegKey.GetValue("InstallLocation", "")
                UnistalStr = RegKey.GetValue("UnInstallString", "")
                Populate_Array()
                RegKey.Close()
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If regsubkey IsNot Nothing Then regsubkey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rereads the registry into the shared MainApplist and returns that list itself, appending to
    ''' what it already holds.
    ''' </summary>
    Function GET_ALL(ByVal mode As String) As ArrayList
        RegReader()
        Return MainApplist
    End Function

    Private Sub RefreshApplications()
        Lstbox_App.Items.Clear()
        ' The cleared list has no selection, so there is nothing to uninstall until one is picked.
        btnUninstall.Enabled = False
        ' After the first refresh, Main_app_list and MainApplist are the same object, so this also
        ' empties the list RegReader appends to.
        Main_app_list.Clear()
        RegReader()
        Main_app_list = MainApplist
        Dim x As Integer = 0
        Try
            For Each entry As Object In Main_app_list
                ' Entries are added in list order, so list box item n is Main_app_list(n).
                Lstbox_App.Items.Add(CType(Main_app_list(x), Element).DisplayName)
                x += 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        lblCount.Text = Lstbox_App.Items.Count & GetText(" applications found", " εφαρμογές βρέθηκαν")
    End Sub

    Private Sub Lstbox_App_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lstbox_App.SelectedIndexChanged
        ' Clearing the list box raises this event with SelectedIndex -1; the guard keeps that from
        ' indexing the list.
        If Lstbox_App.SelectedIndex < 0 Then Exit Sub
        btnUninstall.Enabled = True
        txtApplicationName.Text = (CType(Main_app_list(Lstbox_App.SelectedIndex), Element)).DisplayName
        txtPublisher.Text = (CType(Main_app_list(Lstbox_App.SelectedIndex), Element)).Publisher
        txtPath.Text = (CType(Main_app_list(Lstbox_App.SelectedIndex), Element)).InstallLocation
        txtVersion.Text = (CType(Main_app_list(Lstbox_App.SelectedIndex), Element)).DispVersion
    End Sub

    Private Sub btnUninstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUninstall.Click
        Try
            If MsgBox(GetText("Are you sure you want to UnInstall?", "Είσαι σίγουρος ότι θέλεις να αφαιρέσεις την εφαρμογή;"), MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "...") = MsgBoxResult.Yes Then
                ' Focus() returns True only if the list box actually took focus; the uninstaller
                ' runs only then.
                If Lstbox_App.Focus = True Then
                    Dim i As Element = CType(Main_app_list(Lstbox_App.SelectedIndex), Element)
                    ' With Wait set to True, Shell blocks until the uninstaller process exits, so
                    ' the refresh below sees its result.
                    Shell(i.UnistallString, AppWinStyle.NormalFocus, True)
                    btnUninstall.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs whatever the answer or outcome, rebuilding the list and disabling the button again.
        RefreshApplications()
    End Sub


    Private Sub btnRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshList.Click
        RefreshApplications()
    End Sub
End Class
