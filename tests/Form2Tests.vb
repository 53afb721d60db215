Imports System.IO
Imports System.Threading

''' <summary>
''' Drives Form2 as a user would: shows it, reads its lists and clicks its toolbar buttons.
''' The toolbar programs are the stand-ins of stubs/, copied into this test's startup folder.
''' </summary>
Public Class Form2Tests
    ''' <summary>
    ''' Showing the form, not just constructing it, raises its Load event before the tests read its
    ''' controls. Callers dispose the form, except Chiudi_DisposesTheWindow, where the click
    ''' disposes it.
    ''' </summary>
    Private Function Apri() As Form
        Dim f As New OK_TAFMIS.Form2()
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' An unknown toolbar or button name yields Nothing, so a renamed button fails with a
    ''' NullReferenceException at the caller.
    ''' </summary>
    Private Function Pulsante(f As Form, nome As String) As ToolStripItem
        Return CType(f.Controls("ToolStrip2"), ToolStrip).Items(nome)
    End Function

    ' Clicks the button and waits for the stand-in's line in stubs.log beside the stand-ins.
    Private Sub VerificaAvvio(nomePulsante As String, programma As String)
        Dim log = Path.Combine(Application.StartupPath, "stubs.log")
        ' Deleting the log first keeps a line left by an earlier test from satisfying the wait
        ' below. A missing file is not an error here.
        File.Delete(log)
        Using f = Apri()
            Pulsante(f, nomePulsante).PerformClick()
        End Using
        ' Process.Start returns before the started program writes its line, so this polls every
        ' 100 ms for up to 10 seconds. The line must begin with the program name and a space, so a
        ' longer name with the same prefix does not match.
        Dim limite = DateTime.Now.AddSeconds(10)
        Do Until File.Exists(log) AndAlso File.ReadAllText(log).StartsWith(programma & " ")
            Assert.True(DateTime.Now < limite, programma & " was not started")
            Thread.Sleep(100)
        Loop
    End Sub

    <Fact>
    Public Sub Load_ListsTheOfficesAndTheRegions()
        Using f = Apri()
            Dim righe = CType(f.Controls("ListBox1"), ListBox).Items
            ' Office names are padded to 20 characters before the province and office codes.
            ' VERBANO CUSIO OSSOLA fills the width exactly, and ROMA gets 16 spaces plus the
            ' separator.
            Assert.Equal(103, righe.Count)
            Assert.StartsWith("AGRIGENTO ", righe(0).ToString())
            Assert.StartsWith("VITERBO ", righe(102).ToString())
            Assert.Contains("ROMA                 RM KK2", righe.Cast(Of String)())
            Assert.Contains("VERBANO CUSIO OSSOLA VCO KL9", righe.Cast(Of String)())
            Dim regioni = CType(f.Controls("ListBox3"), ListBox).Items
            Assert.Equal(21, regioni.Count)
            Assert.Equal("01 ABRUZZO", regioni(0))
            Assert.Equal("21 VENETO", regioni(20))
        End Using
    End Sub

    <Fact>
    Public Sub OfficeRows_EachRowDescribesTheRecordWhoseAddressAClickOpens()
        Using f = Apri()
            Dim righe = CType(f.Controls("ListBox1"), ListBox).Items
            Dim record = CType(f.Controls("ListBox2"), ListBox).Items
            Assert.Equal(record.Count, righe.Count)
            For i = 0 To righe.Count - 1
                ' ListBox2 runs parallel to ListBox1 by index. Each entry is name|province|office
                ' code|address, and the address ends with /iur/ plus the code, e.g. KK2 for ROMA.
                Dim campi = record(i).ToString().Split("|"c)
                Assert.Equal(4, campi.Length)
                Assert.StartsWith(campi(0), righe(i).ToString())
                Assert.EndsWith(" " & campi(1) & " " & campi(2), righe(i).ToString())
                Assert.StartsWith("https://www.agenziaentrate.gov.it/", campi(3))
                Assert.EndsWith("/iur/" & campi(2), campi(3))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Pregeo_StartsPregeo()
        VerificaAvvio("ToolStripButton6", "Pregeo")
    End Sub

    <Fact>
    Public Sub OK_GeoMappa_StartsTheModule()
        VerificaAvvio("ToolStripButton7", "OK_GeoMappa")
    End Sub

    <Fact>
    Public Sub Snapshot_StartsTheHelper()
        VerificaAvvio("ToolStripButton8", "OK_SalvaIstantanea")
    End Sub

    <Fact>
    Public Sub Chiudi_DisposesTheWindow()
        Dim f = Apri()
        Pulsante(f, "ToolStripButton3").PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
