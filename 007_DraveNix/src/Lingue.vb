''' <summary>
''' Lets the user pick one of six interface languages and applies it to the ConfigurationsOSH
''' controls. Each radio button maps to one string stored in My.Settings.Lingua and to one set of
''' caption texts for ten ConfigurationsOSH controls. When the form loads, the saved string selects
''' the matching button. Checking that button runs the same handler a user click would, so the
''' stored setting and the captions are always set along one path. The handler and the loader must
''' keep the same six strings, or a saved choice will not select its button when the form opens
''' again.
''' </summary>
Public Class Lingue

    ''' <summary>
    ''' Bound to all six buttons, so one switch usually runs this twice, once for the button that
    ''' clears and once for the one that sets. Each run reads which button is checked rather than
    ''' the sender, so both runs apply the same language.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged

        ' Every branch writes the same ten controls. A new language needs a new branch that sets
        ' all ten, or captions from the previous language stay on any control it skips. It also
        ' needs a matching test in Lingue_Load.
        If RadioButton1.Checked = True Then

            ' Lingue_Load matches the stored value ignoring case, so "Italiano" here and "inglese"
            ' below must keep matching the strings compared there.
            My.Settings.Lingua = "Italiano"

            ConfigurationsOSH.NOMEOPLabel.Text = "NOME-OP"
            ConfigurationsOSH.INDIRIZZOLabel.Text = "INDIRIZZO"
            ConfigurationsOSH.Button1.Text = "Cambia Lingua"
            ConfigurationsOSH.CittàLabel.Text = "CITTA'"
            ConfigurationsOSH.PAESELabel.Text = "PAESE"
            ConfigurationsOSH.CALSSE_LICENZALabel.Text = "CLASSE LICENZA"
            ConfigurationsOSH.STAZIONE_RTXLabel.Text = "STAZIONE RTX1"
            ' Label2 holds the second station caption, paired with STAZIONE_RTXLabel for the first
            ' one. Each branch keeps the RTX1/RTX2 suffixes so the two stay told apart in every
            ' language.
            ConfigurationsOSH.Label2.Text = "STAZIONE RTX2"
            ConfigurationsOSH.STAZIONE_ARRLLabel.Text = "STAZIONE ARRL"
            ConfigurationsOSH.LOCATORELabel.Text = "LOCATORE"
        ElseIf RadioButton2.Checked = True Then

            ' This is stored in lowercase while Lingue_Load tests "Inglese". They only match
            ' because that comparison ignores case, so an exact-case comparison there would stop
            ' English from being restored.
            My.Settings.Lingua = "inglese"

            ConfigurationsOSH.NOMEOPLabel.Text = "NAME  OPERATOR"
            ConfigurationsOSH.INDIRIZZOLabel.Text = "ADDRESS  :"
            ConfigurationsOSH.Button1.Text = "Change language "
            ConfigurationsOSH.CittàLabel.Text = "CITY"
            ConfigurationsOSH.PAESELabel.Text = "COUNTRY"
            ConfigurationsOSH.CALSSE_LICENZALabel.Text = "LICENSE CLASS"
            ConfigurationsOSH.STAZIONE_RTXLabel.Text = "STATION RTX1"
            ConfigurationsOSH.Label2.Text = "STATION RTX2"
            ConfigurationsOSH.STAZIONE_ARRLLabel.Text = "ARRL STATION"
            ConfigurationsOSH.LOCATORELabel.Text = "LOCATOR"

        ElseIf RadioButton3.Checked = True Then

            ' From here on, the stored strings are English words rather than Italian ones. What
            ' matters is that each one is spelled the same way in its Lingue_Load test. Renaming
            ' one here without renaming it there leaves that language unselected on the next load.
            My.Settings.Lingua = "GERMAN"

            ConfigurationsOSH.NOMEOPLabel.Text = "NAME BEDIENER"
            ConfigurationsOSH.INDIRIZZOLabel.Text = "ADRESSE"
            ConfigurationsOSH.Button1.Text = "Ändern Sie Sprache"
            ConfigurationsOSH.CittàLabel.Text = "STADT"
            ConfigurationsOSH.PAESELabel.Text = "LAND"
            ConfigurationsOSH.CALSSE_LICENZALabel.Text = "KLASSE LIZENZ"
            ConfigurationsOSH.STAZIONE_RTXLabel.Text = "Bahnhof RTX1"
            ConfigurationsOSH.Label2.Text = "Bahnhof RTX2"
            ConfigurationsOSH.STAZIONE_ARRLLabel.Text = "ARRL STATION"
            ConfigurationsOSH.LOCATORELabel.Text = "Vermieter"


        ElseIf RadioButton4.Checked = True Then


            ' This must stay equal, ignoring case, to the "INDONESIA" test in Lingue_Load.
            My.Settings.Lingua = "INDONESIA"

            ConfigurationsOSH.NOMEOPLabel.Text = "NAMA OPERATOR"
            ConfigurationsOSH.INDIRIZZOLabel.Text = "ALAMAT"
            ConfigurationsOSH.Button1.Text = "Perubahan Bahasa"
            ConfigurationsOSH.CittàLabel.Text = "KOTA"
            ConfigurationsOSH.PAESELabel.Text = "NEGARA"
            ConfigurationsOSH.CALSSE_LICENZALabel.Text = "KELAS LISENSI"
            ConfigurationsOSH.STAZIONE_RTXLabel.Text = "STASIUN RTX1"
            ConfigurationsOSH.Label2.Text = "STASIUN RTX2"
            ConfigurationsOSH.STAZIONE_ARRLLabel.Text = "STASIUN ARRL"
            ConfigurationsOSH.LOCATORELabel.Text = "LOKATOR"

        ElseIf RadioButton5.Checked = True Then

            ' This must stay equal, ignoring case, to the "Japan" test in Lingue_Load.
            My.Settings.Lingua = "Japan"

            ConfigurationsOSH.NOMEOPLabel.Text = "名称 オペレーター"
            ConfigurationsOSH.INDIRIZZOLabel.Text = "アドレス"
            ConfigurationsOSH.Button1.Text = "変更 言語"
            ConfigurationsOSH.CittàLabel.Text = "街"
            ConfigurationsOSH.PAESELabel.Text = "国名"
            ConfigurationsOSH.CALSSE_LICENZALabel.Text = "クラス ライセンス"
            ConfigurationsOSH.STAZIONE_RTXLabel.Text = "ステーション RTX1"
            ConfigurationsOSH.Label2.Text = "ステーション RTX2"
            ConfigurationsOSH.STAZIONE_ARRLLabel.Text = "鉄道駅 アール"
            ConfigurationsOSH.LOCATORELabel.Text = "賃貸人"

        ElseIf RadioButton6.Checked = True Then

            ' This is written without an accent, and the Lingue_Load test uses the same spelling.
            ' Adding the accent in only one place would break the match, because an ordinal
            ' comparison treats accented and plain letters as different.
            My.Settings.Lingua = "Espanol"

            ConfigurationsOSH.NOMEOPLabel.Text = "NOMBRE Operador"
            ConfigurationsOSH.INDIRIZZOLabel.Text = "DIRECCIÓN:"
            ConfigurationsOSH.Button1.Text = "Cambiar Idioma"
            ConfigurationsOSH.CittàLabel.Text = "CIUDAD"
            ConfigurationsOSH.PAESELabel.Text = "PAÍS"
            ConfigurationsOSH.CALSSE_LICENZALabel.Text = "CLASE LICENCIA"
            ConfigurationsOSH.STAZIONE_RTXLabel.Text = "ESTACIÓN RTX1"
            ConfigurationsOSH.Label2.Text = "ESTACIÓN RTX2"
            ConfigurationsOSH.STAZIONE_ARRLLabel.Text = "ESTACIÓN ARRL"
            ConfigurationsOSH.LOCATORELabel.Text = "LOCALIZADOR"

        End If

        ' Runs even when no branch matched, which saves the setting unchanged.
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Checks the button that matches the saved language. Setting Checked raises CheckedChanged, so
    ''' opening the window also rewrites the ConfigurationsOSH labels and saves the settings again.
    ''' </summary>
    Private Sub Lingue_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' If Lingua is empty, Nothing or an unlisted string, no test matches and no button gets
        ' checked. The ConfigurationsOSH captions then keep whatever text they already had. The
        ' shared String.Equals returns False for Nothing instead of throwing.
        If String.Equals(My.Settings.Lingua, "italiano", StringComparison.OrdinalIgnoreCase) Then

            ' If this button is already checked, assigning True raises no CheckedChanged. In that
            ' case neither the captions nor the setting are rewritten on load.
            RadioButton1.Checked = True
            ' Leaves at the first match, so only one button is set from here.
            Exit Sub
        End If

        If String.Equals(My.Settings.Lingua, "Inglese", StringComparison.OrdinalIgnoreCase) Then

            RadioButton2.Checked = True
            Exit Sub
        End If

        If String.Equals(My.Settings.Lingua, "GERMAN", StringComparison.OrdinalIgnoreCase) Then

            RadioButton3.Checked = True
            Exit Sub
        End If

        If String.Equals(My.Settings.Lingua, "INDONESIA", StringComparison.OrdinalIgnoreCase) Then

            RadioButton4.Checked = True
            Exit Sub
        End If

        If String.Equals(My.Settings.Lingua, "Japan", StringComparison.OrdinalIgnoreCase) Then

            RadioButton5.Checked = True
            Exit Sub
        End If

        If String.Equals(My.Settings.Lingua, "Espanol", StringComparison.OrdinalIgnoreCase) Then

            ' This is the last case. A value that reaches past it leaves all six buttons as the
            ' designer set them.
            RadioButton6.Checked = True
            Exit Sub
        End If

    End Sub
End Class
