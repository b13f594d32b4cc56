' Creates a user parameter in the active CATIA part from a Windows form. The user picks a type
' (length, angle, real, integer or string), types a name and a value, and the create button adds
' the parameter, then updates the part. On load, the form attaches to a running CATIA session or
' starts one, and adds a new part when no document can be fetched. Every change to the type, name
' or value runs Check, which colours three OK/KO labels and enables the create button only when
' all three are green. The French type labels added at load are the keys of both lookup tables and
' of the If tests, so they must match exactly.
Imports INFITF
Imports MECMOD
Imports System.Globalization
Public Class Form1

    ''' <summary>
    ''' Gets the running session again and treats its active document as a part. Only one of the
    ''' five If blocks matches the type text, so exactly one parameter is created per click. Check
    ''' has already accepted the value with the same conversions.
    ''' </summary>
    Private Sub CmdCreerParam_Click(sender As System.Object, e As System.EventArgs) Handles CmdCreerParam.Click

        'gère la virgule et le point pour les doubles 3,2 pour double et 2 pour entier
        Dim ci As CultureInfo = CultureInfo.InvariantCulture.Clone()
        ' A comma is read as the decimal point too, whatever the Windows regional settings. For
        ' example, "3,2" and "3.2" both give 3.2.
        ci.NumberFormat.NumberDecimalSeparator = "."


        Dim CatiaApp As INFITF.Application
        CatiaApp = GetObject(, "CATIA.Application")

        Dim prtDoc As PartDocument
        prtDoc = CatiaApp.ActiveDocument

        Dim prt As Part
        prt = prtDoc.Part

        Dim param As KnowledgewareTypeLib.Parameters
        param = prt.Parameters

        Dim ParamEntier As KnowledgewareTypeLib.Parameter
        Dim ParamReel As KnowledgewareTypeLib.Parameter
        Dim ParamLong As KnowledgewareTypeLib.Parameter
        Dim ParamAngle As KnowledgewareTypeLib.Parameter
        Dim ParamChaine As KnowledgewareTypeLib.Parameter


        If ComboTypeParam.Text = "Entier" Then


            ' The parameter is created with an empty name and a zero value, then renamed and given
            ' the typed value. Commas are not replaced for integers, so "2,5" is refused by Check
            ' and never reaches this line.
            ParamEntier = param.CreateInteger("", 0)
            ParamEntier.Rename(TextBoxNomParam.Text)
            ParamEntier.Value = Convert.ToInt32(TextBoxValeur.Text, ci)


            ' Update recomputes the part after the new parameter is added.
            prt.Update()
        End If
        If ComboTypeParam.Text = "Réel" Then

            ParamReel = param.CreateReal("", 0)
            ParamReel.Rename(TextBoxNomParam.Text)
            ' Commas become points before parsing, so "3,2" and "3.2" both give 3.2.
            ParamReel.Value = Convert.ToDouble(TextBoxValeur.Text.Replace(",", "."), ci)
            prt.Update()

        End If
        If ComboTypeParam.Text = "Longueur" Then

            ParamLong = param.CreateDimension("", "Length", 0)
            ParamLong.Rename(TextBoxNomParam.Text)
            ParamLong.Value = Convert.ToDouble(TextBoxValeur.Text.Replace(",", "."), ci)
            prt.Update()

        End If
        If ComboTypeParam.Text = "Angle" Then

            ParamAngle = param.CreateDimension("", "Angle", 0)
            ParamAngle.Rename(TextBoxNomParam.Text)
            ParamAngle.Value = Convert.ToDouble(TextBoxValeur.Text.Replace(",", "."), ci)
            prt.Update()

        End If
        If ComboTypeParam.Text = "Chaîne" Then

            ParamChaine = param.CreateString("", "")
            ParamChaine.Rename(TextBoxNomParam.Text)
            ParamChaine.Value = TextBoxValeur.Text
            prt.Update()

        End If


    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Griser le bouton valider
        CmdCreerParam.Enabled = False
        'Mettre le warning à vide
        LabelWarning.Text = ""
        LabelOKType.ForeColor = Color.DarkRed
        LabelOKValeur.ForeColor = Color.DarkRed
        LabelOKNom.ForeColor = Color.DarkRed

        ' With errors resumed, a failed GetObject (no CATIA running) only sets Err.Number, which
        ' triggers CreateObject to start a new session.
        On Error Resume Next

        'Catia Application
        Dim CatiaApp As INFITF.Application
        CatiaApp = GetObject(, "CATIA.Application")
        If Err.Number <> 0 Then
            Err.Clear()
            CatiaApp = CreateObject("CATIA.Application")
        End If
        ' Make CATIA Visible
        CatiaApp.Application.Visible = True
        On Error Resume Next
        ' Select PartDocument
        Dim docDocument As PartDocument
        ' Item(1) raises an error when no document is open; that error is cleared and a new Part
        ' document is added instead.
        docDocument = CatiaApp.Documents.Item(1)
        If Err.Number <> 0 Then
            Err.Clear()
            docDocument = CatiaApp.Documents.Add("Part")
        End If

        ' These five labels are the keys looked up in dict and Dict2 and compared in
        ' CmdCreerParam_Click.
        ComboTypeParam.Items.Add("Longueur")
        ComboTypeParam.Items.Add("Angle")
        ComboTypeParam.Items.Add("Réel")
        ComboTypeParam.Items.Add("Entier")
        ComboTypeParam.Items.Add("Chaîne")

    End Sub

    Private Sub CmdQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuitter.Click

        Me.Close()

    End Sub

    Private Sub ComboTypeParam_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboTypeParam.SelectedIndexChanged

        Dim CatiaApp As INFITF.Application
        CatiaApp = GetObject(, "CATIA.Application")
        Dim oUnitCfg As SettingController
        ' The units settings controller supplies the unit currently set for a magnitude.
        oUnitCfg = CatiaApp.SettingControllers.Item("CATLieUnitsSheetSettingCtrl")

        Dim MgnType As String
        Dim MgnUnit As String
        Dim StndValue As Double
        Dim MinValue As Double


        Dim dict As New Dictionary(Of String, String)
        dict.Add("Longueur", "LENGTH")
        dict.Add("Angle", "ANGLE")
        dict.Add("Réel", "-")
        dict.Add("Entier", "-")
        dict.Add("Chaîne", "-")

        'Je voudrais obtenir des valeurs par défaut pour les accessoires type et unités de la magnitude choisie de "Angle" ou "Length".

        If dict.Item(ComboTypeParam.Text) = "-" Then

            ' Real, integer and string parameters have no magnitude, so no unit is shown.
            LabelUnite.Text = "-"

        Else

            MgnType = dict.Item(ComboTypeParam.Text)
            MgnUnit = ""

            ' MgnUnit is filled by the call, so for "Longueur" the label shows the unit set for
            ' LENGTH.
            oUnitCfg.GetMagnitudeValues(MgnType, MgnUnit, StndValue, MinValue)

            LabelUnite.Text = MgnUnit

        End If

        ' Reached only from a list selection, so the type is marked valid before Check runs.
        LabelOKType.Text = "OK"
        LabelOKType.ForeColor = Color.Green
        Check()

    End Sub

    ''' <summary>
    ''' Typing into the combo box also runs Check, whose ContainsKey test disables the button for
    ''' text that is not one of the five labels.
    ''' </summary>
    Private Sub ComboTypeParam_TextChanged(sender As System.Object, e As System.EventArgs) Handles ComboTypeParam.TextChanged
        Check()
    End Sub

    Private Sub TextBoxNomParam_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxNomParam.TextChanged
        Check()
    End Sub

    Private Sub TextBoxValeur_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxValeur.TextChanged
        Check()
    End Sub

    ''' <summary>
    ''' Checks the name and the value against the chosen type, then sets the button from the label
    ''' colours.
    ''' </summary>
    Private Sub Check()

        'Check Nom
        If TextBoxNomParam.Text <> "" Then
            LabelOKNom.Text = "OK"
            LabelOKNom.ForeColor = Color.Green
        Else
            LabelOKNom.Text = "KO"
            LabelOKNom.ForeColor = Color.DarkRed
        End If


        'Check Valeur

        'gère la virgule et le point pour les doubles 3,2 pour double et 2 pour entier
        Dim ci As CultureInfo = CultureInfo.InvariantCulture.Clone()
        ci.NumberFormat.NumberDecimalSeparator = "."

        Dim Dict2 = New Dictionary(Of String, String)
        Dict2.Add("Longueur", "Double")
        Dict2.Add("Angle", "Double")
        Dict2.Add("Réel", "Double")
        Dict2.Add("Entier", "Integer")
        Dict2.Add("Chaîne", "String")

        ' Leaving here keeps the value labels as they were, but the button stays disabled.
        If Not Dict2.ContainsKey(ComboTypeParam.Text) Then
            CmdCreerParam.Enabled = False
            Exit Sub
        End If

        If Dict2.Item(ComboTypeParam.Text) = "Double" Then

            Try
                Dim a As Double
                ' The result is only a parse test. "3,2" becomes "3.2" and passes; "abc" throws
                ' and falls into the Catch.
                a = Convert.ToDouble(TextBoxValeur.Text.Replace(",", "."), ci)
                LabelWarning.Text = ""
                LabelOKValeur.Text = "OK"
                LabelOKValeur.ForeColor = Color.Green

            Catch ex As Exception

                LabelWarning.Text = "Incompatible avec le type"

                LabelOKValeur.Text = "KO"
                LabelOKValeur.ForeColor = Color.DarkRed


            End Try

        ElseIf Dict2.Item(ComboTypeParam.Text) = "Integer" Then

            Try
                Dim a As Integer
                ' "12" passes. "1.5" and numbers outside the Int32 range throw and are caught, so
                ' the value is marked KO.
                a = Convert.ToInt32(TextBoxValeur.Text, ci)
                LabelWarning.Text = ""
                LabelOKValeur.Text = "OK"
                LabelOKValeur.ForeColor = Color.Green

            Catch ex As Exception

                LabelWarning.Text = "Incompatible avec le type"

                LabelOKValeur.Text = "KO"
                LabelOKValeur.ForeColor = Color.DarkRed


            End Try

        ElseIf Dict2.Item(ComboTypeParam.Text) = "String" And (TextBoxValeur.Text) <> "" Then

            LabelOKValeur.Text = "OK"
            LabelOKValeur.ForeColor = Color.Green
            LabelWarning.Text = ""

        Else

            ' Only an empty string reaches here, because the Double and Integer types are handled
            ' above.
            LabelWarning.Text = "Pas de chaîne vide"

            LabelOKValeur.Text = "KO"
            LabelOKValeur.ForeColor = Color.DarkRed

        End If

        ' The label colours act as the validation state: the button is enabled only when the name,
        ' value and type are all green.
        If LabelOKValeur.ForeColor = Color.Green And LabelOKNom.ForeColor = Color.Green And LabelOKType.ForeColor = Color.Green Then
            CmdCreerParam.Enabled = True
        Else
            CmdCreerParam.Enabled = False
        End If

    End Sub


End Class
