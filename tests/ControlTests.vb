Public Class ControlTests

    <Fact>
    Public Sub L1_TextBoxFocusColours()
        Using f As New Form
            Dim box As New Fenvira_TextBox With {.Fenvira_ActiveControlColor = Color.Yellow, .Fenvira_NotActiveControlColor = Color.White}
            Dim other As New Button
            f.Controls.Add(box)
            f.Controls.Add(other)
            f.Show()
            box.Focus()
            Application.DoEvents()
            Assert.Equal(Color.Yellow, box.BackColor)
            other.Focus()
            Application.DoEvents()
            Assert.Equal(Color.White, box.BackColor)
            box.Fenvira_ActiveControlColorEnable = False
            box.Focus()
            Application.DoEvents()
            Assert.Equal(Color.White, box.BackColor)
        End Using
    End Sub

End Class
