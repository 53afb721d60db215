''' <summary>
''' Window listing the provincial land-registry offices. Clicking a row opens that office's page in
''' the default browser, and the toolbar starts related programs.
''' </summary>
Public Class Form2
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The button hands the whole action to Pregeo.LancioPregeo. The form passes it nothing and
    ''' reads nothing back, so anything that call needs must already be in place elsewhere before
    ''' the button is pressed.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Pregeo.LancioPregeo()
    End Sub

    ''' <summary>
    ''' Two toolbar buttons start outside work in two different ways. ToolStripButton6 calls a
    ''' routine directly. This one goes through RoutineComuni.AttivaModulo, which learns which
    ''' module to start only from the shared OK_Geo.ModuloDaAttivare value.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' The module to start is passed through OK_Geo.ModuloDaAttivare because AttivaModulo takes
        ' no argument, so the name must be set before the call.
        OK_Geo.ModuloDaAttivare = "OK_GeoMappa"
        ' The Call keyword is optional in Visual Basic, and the statement behaves the same without
        ' it. The module name is a plain string, so a misspelt name is not caught when the code is
        ' compiled; it only matters when AttivaModulo reads the value.
        Call RoutineComuni.AttivaModulo()
    End Sub

    ''' <summary>
    ''' The address here is fixed and has nothing to do with the rows of the list. If the shell
    ''' cannot open it, Process.Start raises an exception inside this click handler, and nothing
    ''' here catches it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Process.Start with a web address opens it in the default browser under .NET Framework.
        Process.Start("http://www.geostudio.example")
    End Sub
    ''' <summary>
    ''' The snapshot takes three steps, in this order: empty the clipboard, ask Windows to capture
    ''' the active window, then start the helper program. The helper is given no arguments, so
    ''' whatever it does with the image can only come from the clipboard or its own state.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click

        ' Clipboard methods need the single-threaded apartment that the Windows Forms UI thread
        ' runs in. They raise ThreadStateException on other threads, so this handler must keep
        ' running on the UI thread.
        Clipboard.Clear()
        ' Alt+Print Screen puts an image of the active window on the clipboard. The clipboard is
        ' cleared first so its content afterwards can only come from this capture. The keys are
        ' sent before the helper program starts, while this form is still the active window.
        SendKeys.Send("%{PRTSC}")
        ' The helper program is looked up by name in the application's startup folder, not on the
        ' search path.
        System.Diagnostics.Process.Start(Application.StartupPath & "\OK_SalvaIstantanea")

    End Sub


    ''' <summary>
    ''' Builds both lists on every load. ListBox2 holds the full records and ListBox1 shows one
    ''' formatted row per record, in the same order.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both lists are emptied before anything is added, so that the pairing between ListBox1
        ' row i and ListBox2 item i starts at index 0. Items added in the designer, or left over
        ' from an earlier load, would otherwise sit ahead of the records and shift every row
        ' against its hidden record.
        ListBox1.Items.Clear()
        ' ListBox2 must be cleared together with ListBox1. Clearing only one would leave the two
        ' lists with different counts, and ListBox1_Click would then read the wrong record, or run
        ' past the end.
        ListBox2.Items.Clear()
        ' The heading is set in code rather than in the designer. The same label is also
        ' clickable: Label1_Click opens the complete office list.
        Label1.Text = "Direzioni Provinciali e uffici Provinciali territorio"
        ' appo is reused for two separate text blocks, first the office records and then the
        ' region names. linee is reused in the same way, so each block is split and used before
        ' the next one overwrites it.
        Dim appo As String = ""
        ' One record per line: province name, abbreviation, office code and page address,
        ' separated by tabs and ended by vbCrLf. No field may contain "|" or a tab, because the
        ' fields are later split on "|" and a stray separator would shift the address out of
        ' position 3.
        appo = "AGRIGENTO" & vbTab & "AG" & vbTab & "KI5" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KI5/cr/910/iur/KI5" & vbCrLf &
        "ALESSANDRIA" & vbTab & "AL" & vbTab & "KK8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KK8/cr/910/iur/KK8" & vbCrLf &
        "ANCONA" & vbTab & "AN" & vbTab & "KA1" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KA1/cr/910/iur/KA1" & vbCrLf &
        "AOSTA" & vbTab & "AO" & vbTab & "KM6" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KM6/cr/910/iur/KM6" & vbCrLf &
        "AREZZO" & vbTab & "AR" & vbTab & "KJ6" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KJ6/cr/910/iur/KJ6" & vbCrLf &
        "ASCOLI PICENO" & vbTab & "AP" & vbTab & "KA2" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KA2/cr/910/iur/KA2" & vbCrLf &
        "ASTI" & vbTab & "AT" & vbTab & "KL3" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KL3/cr/910/iur/KL3" & vbCrLf &
        "AVELLINO" & vbTab & "AV" & vbTab & "KH8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KH8/cr/910/iur/KH8" & vbCrLf &
        "BARI" & vbTab & "BA" & vbTab & "KB2" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KB2/cr/910/iur/KB2" & vbCrLf &
        "BELLUNO" & vbTab & "BL" & vbTab & "KNA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KNA/cr/910/iur/KNA" & vbCrLf &
        "BENEVENTO" & vbTab & "BN" & vbTab & "KP8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KP8/cr/910/iur/KP8" & vbCrLf &
        "BERGAMO" & vbTab & "BG" & vbTab & "KGA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KGA/cr/910/iur/KGA" & vbCrLf &
        "BIELLA" & vbTab & "BI" & vbTab & "KM7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KM7/cr/910/iur/KM7" & vbCrLf &
        "BOLOGNA" & vbTab & "BO" & vbTab & "KB9" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KB9/cr/910/iur/KB9" & vbCrLf &
        "BOLZANO" & vbTab & "BZ" & vbTab & "KP1" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KP1/cr/910/iur/KP1" & vbCrLf &
        "BRESCIA" & vbTab & "BS" & vbTab & "KG1" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KG1/cr/910/iur/KG1" & vbCrLf &
        "BRINDISI" & vbTab & "BR" & vbTab & "KB4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KB4/cr/910/iur/KB4" & vbCrLf &
        "CAGLIARI" & vbTab & "CA" & vbTab & "KC8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KC8/cr/910/iur/KC8" & vbCrLf &
        "CALTANISSETTA" & vbTab & "CL" & vbTab & "KI6" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KI6/cr/910/iur/KI6" & vbCrLf &
        "CAMPOBASSO" & vbTab & "CB" & vbTab & "KD3" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KD3/cr/910/iur/KD3" & vbCrLf &
        "CASERTA" & vbTab & "CE" & vbTab & "KH9" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KH9/cr/910/iur/KH9" & vbCrLf &
        "CATANIA" & vbTab & "CT" & vbTab & "KI7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KI7/cr/910/iur/KI7" & vbCrLf &
        "CATANZARO" & vbTab & "CZ" & vbTab & "KD6" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KD6/cr/910/iur/KD6" & vbCrLf &
        "CHIETI" & vbTab & "CH" & vbTab & "KA9" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KA9/cr/910/iur/KA9" & vbCrLf &
        "COMO" & vbTab & "CO" & vbTab & "KG4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KG4/cr/910/iur/KG4" & vbCrLf &
        "COSENZA" & vbTab & "CS" & vbTab & "KD5" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KD5/cr/910/iur/KD5" & vbCrLf &
        "CREMONA" & vbTab & "CR" & vbTab & "KG6" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KG6/cr/910/iur/KG6" & vbCrLf &
        "CROTONE" & vbTab & "KR" & vbTab & "KP5" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KP5/cr/910/iur/KP5" & vbCrLf &
        "CUNEO" & vbTab & "CN" & vbTab & "KL4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KL4/cr/910/iur/KL4" & vbCrLf &
        "ENNA" & vbTab & "EN" & vbTab & "KI8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KI8/cr/910/iur/KI8" & vbCrLf &
        "FERRARA" & vbTab & "FE" & vbTab & "KCA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KCA/cr/910/iur/KCA" & vbCrLf &
        "FIRENZE" & vbTab & "FI" & vbTab & "KJ7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KJ7/cr/910/iur/KJ7" & vbCrLf &
        "FOGGIA" & vbTab & "FG" & vbTab & "KB5" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KB5/cr/910/iur/KB5" & vbCrLf &
        "FORLI'" & vbTab & "FO" & vbTab & "KC1" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KC1/cr/910/iur/KC1" & vbCrLf &
        "FROSINONE" & vbTab & "FR" & vbTab & "KJ9" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KJ9/cr/910/iur/KJ9" & vbCrLf &
        "GENOVA" & vbTab & "GE" & vbTab & "KF2" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KF2/cr/910/iur/KF2" & vbCrLf &
        "GORIZIA" & vbTab & "GO" & vbTab & "KP4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KP4/cr/910/iur/KP4" & vbCrLf &
        "GROSSETO" & vbTab & "GR" & vbTab & "KE1" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KE1/cr/910/iur/KE1" & vbCrLf &
        "IMPERIA" & vbTab & "IM" & vbTab & "KF4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KF4/cr/910/iur/KF4" & vbCrLf &
        "ISERNIA" & vbTab & "IS" & vbTab & "KD4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KD4/cr/910/iur/KD4" & vbCrLf &
        "LA SPEZIA" & vbTab & "SP" & vbTab & "KA8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KA8/cr/910/iur/KA8" & vbCrLf &
        "L'AQUILA" & vbTab & "AQ" & vbTab & "KB6" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KB6/cr/910/iur/KB6" & vbCrLf &
        "LATINA" & vbTab & "LT" & vbTab & "KK1" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KK1/cr/910/iur/KK1" & vbCrLf &
        "LECCE" & vbTab & "LE" & vbTab & "KKA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KKA/cr/910/iur/KKA" & vbCrLf &
        "LECCO" & vbTab & "LC" & vbTab & "KB7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KB7/cr/910/iur/KB7" & vbCrLf &
        "LIVORNO" & vbTab & "LI" & vbTab & "KG5" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KG5/cr/910/iur/KG5" & vbCrLf &
        "LODI" & vbTab & "LO" & vbTab & "KG8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KG8/cr/910/iur/KG8" & vbCrLf &
        "LUCCA" & vbTab & "LU" & vbTab & "KHA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KHA/cr/910/iur/KHA" & vbCrLf &
        "MACERATA" & vbTab & "MC" & vbTab & "KA4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KA4/cr/910/iur/KA4" & vbCrLf &
        "MANTOVA" & vbTab & "MN" & vbTab & "KH1" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KH1/cr/910/iur/KH1" & vbCrLf &
        "MASSA CARRARA" & vbTab & "MS" & vbTab & "KE5" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KE5/cr/910/iur/KE5" & vbCrLf &
        "MATERA" & vbTab & "MT" & vbTab & "KD8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KD8/cr/910/iur/KD8" & vbCrLf &
        "MESSINA" & vbTab & "ME" & vbTab & "KI9" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KI9/cr/910/iur/KI9" & vbCrLf &
        "MILANO" & vbTab & "MI" & vbTab & "KG7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KG7/cr/910/iur/KG7" & vbCrLf &
        "MODENA" & vbTab & "MO" & vbTab & "KC3" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KC3/cr/910/iur/KC3" & vbCrLf &
        "NAPOLI" & vbTab & "NA" & vbTab & "KI2" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KI2/cr/910/iur/KI2" & vbCrLf &
        "NOVARA" & vbTab & "NO" & vbTab & "KL8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KL8/cr/910/iur/KL8" & vbCrLf &
        "NUORO" & vbTab & "NU" & vbTab & "KC9" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KC9/cr/910/iur/KC9" & vbCrLf &
        "ORISTANO" & vbTab & "OR" & vbTab & "KDA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KDA/cr/910/iur/KDA" & vbCrLf &
        "PADOVA" & vbTab & "PD" & vbTab & "KN1" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KN1/cr/910/iur/KN1" & vbCrLf &
        "PALERMO" & vbTab & "PA" & vbTab & "KJA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KJA/cr/910/iur/KJA" & vbCrLf &
        "PARMA" & vbTab & "PR" & vbTab & "KC5" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KC5/cr/910/iur/KC5" & vbCrLf &
        "PAVIA" & vbTab & "PV" & vbTab & "KH3" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KH3/cr/910/iur/KH3" & vbCrLf &
        "PERUGIA" & vbTab & "PG" & vbTab & "KJ4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KJ4/cr/910/iur/KJ4" & vbCrLf &
        "PESARO E URBINO" & vbTab & "PU" & vbTab & "KA5" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KA5/cr/910/iur/KA5" & vbCrLf &
        "PESCARA" & vbTab & "PE" & vbTab & "KBA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KBA/cr/910/iur/KBA" & vbCrLf &
        "PIACENZA" & vbTab & "PC" & vbTab & "KC4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KC4/cr/910/iur/KC4" & vbCrLf &
        "PISA" & vbTab & "PI" & vbTab & "KE6" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KE6/cr/910/iur/KE6" & vbCrLf &
        "PISTOIA" & vbTab & "PT" & vbTab & "KE8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KE8/cr/910/iur/KE8" & vbCrLf &
        "PORDENONE" & vbTab & "PN" & vbTab & "KM8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KM8/cr/910/iur/KM8" & vbCrLf &
        "POTENZA" & vbTab & "PZ" & vbTab & "KD9" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KD9/cr/910/iur/KD9" & vbCrLf &
        "PRATO" & vbTab & "PO" & vbTab & "KEA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KEA/cr/910/iur/KEA" & vbCrLf &
        "RAGUSA" & vbTab & "RG" & vbTab & "KJ1" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KJ1/cr/910/iur/KJ1" & vbCrLf &
        "RAVENNA" & vbTab & "RA" & vbTab & "KC6" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KC6/cr/910/iur/KC6" & vbCrLf &
        "REGGIO CALABRIA" & vbTab & "RC" & vbTab & "KD7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KD7/cr/910/iur/KD7" & vbCrLf &
        "REGGIO EMILIA" & vbTab & "RE" & vbTab & "KC7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KC7/cr/910/iur/KC7" & vbCrLf &
        "RIETI" & vbTab & "RI" & vbTab & "KP6" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KP6/cr/910/iur/KP6" & vbCrLf &
        "RIMINI" & vbTab & "RN" & vbTab & "KC2" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KC2/cr/910/iur/KC2" & vbCrLf &
        "ROMA" & vbTab & "RM" & vbTab & "KK2" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KK2/cr/910/iur/KK2" & vbCrLf &
        "ROVIGO" & vbTab & "RO" & vbTab & "KN3" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KN3/cr/910/iur/KN3" & vbCrLf &
        "SALERNO" & vbTab & "SA" & vbTab & "KI4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KI4/cr/910/iur/KI4" & vbCrLf &
        "SASSARI" & vbTab & "SS" & vbTab & "KD1" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KD1/cr/910/iur/KD1" & vbCrLf &
        "SAVONA" & vbTab & "SV" & vbTab & "KF8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KF8/cr/910/iur/KF8" & vbCrLf &
        "SIENA" & vbTab & "SI" & vbTab & "KFA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KFA/cr/910/iur/KFA" & vbCrLf &
        "SIRACUSA" & vbTab & "SR" & vbTab & "KJ2" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KJ2/cr/910/iur/KJ2" & vbCrLf &
        "SONDRIO" & vbTab & "SO" & vbTab & "KH6" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KH6/cr/910/iur/KH6" & vbCrLf &
        "TARANTO" & vbTab & "TA" & vbTab & "KB8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KB8/cr/910/iur/KB8" & vbCrLf &
        "TERAMO" & vbTab & "TE" & vbTab & "KA7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KA7/cr/910/iur/KA7" & vbCrLf &
        "TERNI" & vbTab & "TR" & vbTab & "KJ8" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KJ8/cr/910/iur/KJ8" & vbCrLf &
        "TORINO" & vbTab & "TO" & vbTab & "KM2" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KM2/cr/910/iur/KM2" & vbCrLf &
        "TRAPANI" & vbTab & "TP" & vbTab & "KJ3" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KJ3/cr/910/iur/KJ3" & vbCrLf &
        "TRENTO" & vbTab & "TN" & vbTab & "KPA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KPA/cr/910/iur/KPA" & vbCrLf &
        "TREVISO" & vbTab & "TV" & vbTab & "KN4" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KN4/cr/910/iur/KN4" & vbCrLf &
        "TRIESTE" & vbTab & "TS" & vbTab & "KP2" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KP2/cr/910/iur/KP2" & vbCrLf &
        "UDINE" & vbTab & "UD" & vbTab & "KP3" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KP3/cr/910/iur/KP3" & vbCrLf &
        "VARESE" & vbTab & "VA" & vbTab & "KH7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KH7/cr/910/iur/KH7" & vbCrLf &
        "VENEZIA" & vbTab & "VE" & vbTab & "KN5" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KN5/cr/910/iur/KN5" & vbCrLf &
        "VERBANO CUSIO OSSOLA" & vbTab & "VCO" & vbTab & "KL9" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KL9/cr/910/iur/KL9" & vbCrLf &
        "VERCELLI" & vbTab & "VC" & vbTab & "KMA" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KMA/cr/910/iur/KMA" & vbCrLf &
        "VERONA" & vbTab & "VR" & vbTab & "KM9" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KM9/cr/910/iur/KM9" & vbCrLf &
        "VIBO VALENTIA" & vbTab & "VV" & vbTab & "KP7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KP7/cr/910/iur/KP7" & vbCrLf &
        "VICENZA" & vbTab & "VI" & vbTab & "KN7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KN7/cr/910/iur/KN7" & vbCrLf &
        "VITERBO" & vbTab & "VT" & vbTab & "KK7" & vbTab & "https://www.agenziaentrate.gov.it/portale/web/guest/uffici2/-/uffici/uffici_INSTANCE_760I75Ju693C/dettagliouffTTerritorio/KK7/cr/910/iur/KK7" & vbCrLf
        ' Tabs become "|" so each record can be stored as a single ListBox2 item and split back
        ' into its four fields when a row is clicked.
        appo = Replace(appo, vbTab, "|")
        ' VB's Split treats the whole vbCrLf string as one two-character separator, so no empty
        ' items appear between records. Example: the first record becomes "AGRIGENTO|AG|KI5|"
        ' followed by its address. Because the text ends with vbCrLf, the array's last element is
        ' an empty string.
        Dim linee = Split(appo, vbCrLf)
        ' k is Long, but Items.Item and the Split arrays are indexed by Integer. The index uses
        ' below therefore depend on implicit narrowing, which compiles only while Option Strict is
        ' Off.
        Dim k As Long
        ' The literal ends with vbCrLf, so Split leaves an empty last element, and stopping at
        ' UBound - 1 skips it. Every record, including the last, must end with vbCrLf; otherwise
        ' the final real record is the one dropped.
        For k = 0 To UBound(linee) - 1
            ' ListBox2 is hidden. It only keeps the full records, including the address, behind
            ' the visible rows of ListBox1.
            ListBox2.Items.Add(linee(k))
        Next
        ' ListBox2 is sorted, so its items can end up in a different order from the literal above.
        ' ListBox1 is filled from ListBox2, not from linee, so that row i of ListBox1 always
        ' describes item i of ListBox2.
        For k = 0 To ListBox2.Items.Count - 1
            ' Items are Objects, and Split converts them to String implicitly. Fields are 0 name,
            ' 1 abbreviation, 2 office code, 3 address.
            linee = Split(ListBox2.Items.Item(k), "|")
            ' Pads the name with spaces and cuts it to 20 characters so that, in the monospaced
            ' Courier New font, the abbreviation and code start in the same column. Example:
            ' "ROMA" becomes "ROMA" plus 16 spaces, then " RM KK2". "VERBANO CUSIO OSSOLA" is
            ' exactly 20 characters, and a longer name would lose its tail. The three-letter "VCO"
            ' pushes that row's code one column right.
            ListBox1.Items.Add(Mid(linee(0) & "                      ", 1, 20) & " " & linee(1) & " " & linee(2))
        Next
        ' Each entry is a two-digit number, a space and the region name. ListBox3 receives them
        ' but is never made visible by this form.
        appo = "01 ABRUZZO" & vbCrLf &
        "02 BASILICATA" & vbCrLf &
        "03 BOLZANO" & vbCrLf &
        "04 CALABRIA" & vbCrLf &
        "05 CAMPANIA" & vbCrLf &
        "06 EMILIA ROMAGNA" & vbCrLf &
        "07 FRIULI VENEZIA GIULIA" & vbCrLf &
        "08 LAZIO" & vbCrLf &
        "09 LIGURIA" & vbCrLf &
        "10 LOMBARDIA" & vbCrLf &
        "11 MARCHE" & vbCrLf &
        "12 MOLISE" & vbCrLf &
        "13 PIEMONTE" & vbCrLf &
        "14 PUGLIA" & vbCrLf &
        "15 SARDEGNA" & vbCrLf &
        "16 SICILIA" & vbCrLf &
        "17 TOSCANA" & vbCrLf &
        "18 TRENTO" & vbCrLf &
        "19 UMBRIA" & vbCrLf &
        "20 VALLE D'AOSTA" & vbCrLf &
        "21 VENETO" & vbCrLf
        ' The region text is split the same way as the office records. The office array held in
        ' linee is no longer needed at this point, because ListBox2 already holds every record and
        ' ListBox1 has been built from it.
        linee = Split(appo, vbCrLf)
        ' As with the office records, stopping at UBound - 1 drops the empty element left by the
        ' final vbCrLf. Example: text ending in "21 VENETO" plus vbCrLf yields a last real element
        ' "21 VENETO", followed by an empty one that is skipped.
        For k = 0 To UBound(linee) - 1
            ' Entries are added exactly as written, number prefix included. Nothing in this form
            ' splits them or ties them to the office rows in ListBox1 and ListBox2.
            ListBox3.Items.Add(linee(k))
        Next
    End Sub

    ''' <summary>
    ''' Click runs on every mouse click on the list, even on a row that is already selected, so
    ''' clicking the same row twice opens its page twice. Trace: clicking the ROMA row at index i
    ''' reads ListBox2 item i, "ROMA|RM|KK2|" plus the address. Split then yields four fields, with
    ''' the address in field 3.
    ''' </summary>
    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click
        ' This relies on ListBox1 and ListBox2 holding the same rows in the same order (see
        ' Form2_Load). Field 3 of the stored record is the office page address. SelectedIndex is
        ' -1 when no row is selected, and Items.Item(-1) then throws.
        Dim arrsplit = Split(ListBox2.Items.Item(ListBox1.SelectedIndex), "|")
        ' A record with fewer than four "|"-separated fields would make arrsplit(3) raise
        ' IndexOutOfRangeException before anything opens. Every record in the load literal
        ' therefore needs all four fields, with the address last.
        Process.Start(arrsplit(3))
    End Sub

    ''' <summary>
    ''' The toolbar offers no other way to leave this window. After Dispose, the list contents and
    ''' the pairing between ListBox1 and ListBox2 are gone along with the form, and a new Form2
    ''' rebuilds them from scratch in Form2_Load.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Dispose closes the window and releases the form, so this instance cannot be shown again;
        ' a new Form2 is needed.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The handler is attached to the heading label that Form2_Load fills in. Clicking the heading
    ''' text, not a row, is what opens this address, and it has no link to the current selection in
    ''' ListBox1.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' Opens the agency's full office list, for offices not covered by the rows below.
        Process.Start("https://www.agenziaentrate.gov.it/portale/lista-uffici")
    End Sub
End Class
