''' <summary>Works a real Form1 through its controls, against the CATIA stand-in's running session.</summary>
Public Class Form1Tests

    ''' <summary>
    ''' Showing the form is what the tests rely on to start things: once this returns, they expect a
    ''' visible session holding a part document.
    ''' </summary>
    Private Shared Function Open() As Form1
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    Private Shared Function Find(form As Form, name As String) As Control
        ' The search goes through nested controls, and indexing the first match throws if no
        ' control has that name.
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Session() As INFITF.Application
        Return INFITF.GetObject(, "CATIA.Application")
    End Function

    <Fact>
    Public Sub StartOpensAPartInAVisibleSessionAndListsTheTypes()
        Using form = Open()
            Assert.True(Session().Visible)
            Assert.IsType(Of MECMOD.PartDocument)(Session().Documents.Item(1))
            ' The list order fixes the indices used below: 0 Longueur, 1 Angle, 2 Réel, 3 Entier,
            ' 4 Chaîne.
            Assert.Equal({"Longueur", "Angle", "Réel", "Entier", "Chaîne"}, CType(Find(form, "ComboTypeParam"), ComboBox).Items.Cast(Of String)())
            Assert.False(Find(form, "CmdCreerParam").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingATypeShowsItsUnitAndMarksTheTypeOK()
        Using form = Open()
            Dim combo = CType(Find(form, "ComboTypeParam"), ComboBox)
            ' Longueur and Angle take their units from the session's unit settings (mm and deg by
            ' default), while Réel has none and shows a dash.
            Dim units = {"mm", "deg", "-"}
            For i = 0 To 2
                combo.SelectedIndex = i
                Assert.Equal(units(i), Find(form, "LabelUnite").Text)
            Next
            Assert.Equal("OK", Find(form, "LabelOKType").Text)
            Assert.Equal(Color.Green, Find(form, "LabelOKType").ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub NameAndValueAreCheckedAsTheyAreTyped()
        Using form = Open()
            Dim combo = CType(Find(form, "ComboTypeParam"), ComboBox)
            Dim name = Find(form, "TextBoxNomParam"), value = Find(form, "TextBoxValeur")
            Dim create = Find(form, "CmdCreerParam"), warning = Find(form, "LabelWarning")

            ' A type typed into the list, not chosen, leaves the type KO.
            combo.SelectAll()
            combo.SelectedText = "Entier"
            Assert.Equal("Entier", combo.Text)
            name.Text = "N"
            value.Text = "2"
            Assert.Equal("KO", Find(form, "LabelOKType").Text)
            Assert.False(create.Enabled)

            ' Index 3 is Entier, so "2" passes but "2.5" does not.
            combo.SelectedIndex = 3
            Assert.True(create.Enabled)
            value.Text = "2.5"
            Assert.Equal("Incompatible avec le type", warning.Text)
            Assert.False(create.Enabled)

            ' Réel rejects text that is not a number and accepts a decimal.
            combo.SelectedIndex = 2
            value.Text = "abc"
            Assert.Equal("Incompatible avec le type", warning.Text)
            value.Text = "2.5"
            Assert.True(create.Enabled)

            name.Text = ""
            Assert.Equal("KO", Find(form, "LabelOKNom").Text)
            Assert.False(create.Enabled)

            name.Text = "N"
            ' For Chaîne the check is only that the value is not empty, and it has its own
            ' warning.
            combo.SelectedIndex = 4
            value.Text = ""
            Assert.Equal("Pas de chaîne vide", warning.Text)
            Assert.False(create.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CreatingAddsTheParameterToTheActivePart()
        Using form = Open()
            ' "3,2" is expected to become 3.2, so a comma is taken as the decimal separator.
            Dim typed = {({"L1", "12.5"}), ({"A1", "30"}), ({"R1", "3,2"}), ({"E1", "7"}), ({"C1", "acier"})}
            ' Assert.Equal compares these as objects, so 7 must be stored as an Integer and 30.0
            ' as a Double, not just an equal number.
            Dim made = {({"Length", 12.5}), ({"Angle", 30.0}), ({"Real", 3.2}), ({"Integer", 7}), ({"String", "acier"})}
            For i = 0 To 4
                CType(Find(form, "ComboTypeParam"), ComboBox).SelectedIndex = i
                Find(form, "TextBoxNomParam").Text = typed(i)(0)
                Find(form, "TextBoxValeur").Text = typed(i)(1)
                CType(Find(form, "CmdCreerParam"), Button).PerformClick()

                ' A parameter that was not created gives Nothing here, so the next line would fail
                ' with a null reference rather than a clean assertion.
                Dim parameter = CType(Session().ActiveDocument, MECMOD.PartDocument).Part.Parameters.Item(typed(i)(0))
                Assert.Equal(made(i)(0), parameter.Kind)
                Assert.Equal(made(i)(1), parameter.Value)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub QuitClosesTheWindow()
        ' The form is not wrapped in Using because clicking Quitter is expected to dispose it.
        Dim form = Open()
        CType(Find(form, "CmdQuitter"), Button).PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

End Class
