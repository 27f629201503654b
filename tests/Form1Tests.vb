' Runs Form1 on job files written here, as Module1.Main starts it for tnev; the print test needs
' the printer stand-in (stubs/printer) and pdftotext.
Public Class Form1Tests
    ''' <summary>
    ''' Writes the given lines to proba.txt in the temp folder and points tnev at it, because
    ''' Form1_Load reads tnev &amp; ".txt" relative to the current directory; Show raises Load,
    ''' which fills sorok.
    ''' </summary>
    Private Function Megnyit(ParamArray sorok() As String) As Form1
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        IO.File.WriteAllLines("proba.txt", sorok)
        tnev = "proba"
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub MagyarMunkaNyomtatvanya()
        Dim f = Megnyit("NYELV;0", "MUNKASZAM;M-7", "HATARIDO;12.20", "ELADO;Fa Kft.", "VEVO;Kiss", "VAGAS;4", "SZELVAGAS;10",
                        "TERV;2;10.5;12;80", "TERV;1;8.25;9;70",
                        "ALK;600;400;2;R1;;ABS fehér;HHSS;;;I", "ALK;800;300;1;R2;polc;ABS fehér;H;ABS fekete;SS;N")
        Assert.Equal("proba Darabjegyzék", f.Text)
        Assert.Equal("Darabjegyzék nyomtatása", f.nyomtatGomb.Text)
        Assert.Equal({"Munkaszám: M-7   Határidő: 12.20", "Eladó: Fa Kft.", "Vevő: Kiss",
                      "3 tábla, 2 terv, 4mm-es vágással 10 mm szélvágással"}, f.sorok.Take(4))
        ' Worked totals from the two TERV lines: length 2×10.5 + 1×8.25 = 29.25, cuts 2×12 + 9 =
        ' 33, yield (2×80 + 70) / 3 boards = 76.67, shown as 76.7.
        Assert.Contains("Összesítő adatok -> Vágás:29.25 méter 33db  Kihozatal:76.7%", f.sorok)
        ' First part, HHSS: 2 pieces × (2×600 + 2×400) = 4000, plus 800 for the second part's
        ' single H gives 4800; SS on the second edge gives 2×300 = 600.
        Assert.Equal({"Élanyagok", "ABS fehér: 4800", "ABS fekete: 600"}, f.sorok.Skip(f.sorok.Count - 3))
        f.Close()
    End Sub

    <Fact>
    Public Sub RomanMunkaAzEgyesOszlopbol()
        Dim f = Megnyit("NYELV;1", "ELADO;Lemn SRL", "TERV;1;5;4;90", "ALK;500;300;1;R1;;PVC;HS;;;D")
        Assert.Equal("proba Bucata lista", f.Text)
        Assert.Equal("PRINTARE INSEMNARI BUCATA", f.nyomtatGomb.Text)
        ' Keys absent from the job leave their fields empty, so the texts around them still
        ' appear.
        Assert.Equal({"Furnizor: Lemn SRL", "Client: ", "1 PLACA, 1 PROCESARE, mm TAIERE  TIVIRE mm "}, f.sorok.Skip(1).Take(3))
        Assert.Equal({"Grosime cant", "PVC: 800"}, f.sorok.Skip(f.sorok.Count - 2))
        f.Close()
    End Sub

    <Fact>
    Public Sub HosszuListaMasodikOldalraNyomtat()
        ' Eighty part lines overflow one page, so PrintPage must set HasMorePages and number a
        ' second page.
        Dim f = Megnyit({"NYELV;0", "TERV;1;5;4;90"}.Concat(Enumerable.Range(1, 80).Select(Function(i) "ALK;500;300;1;R" & i & ";;;;;;I")).ToArray())
        Application.DoEvents()
        Dim kezdet = Now, mappa = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF"), szoveg = ""
        f.nyomtatGomb.PerformClick()
        ' Polls for up to 60 seconds until a PDF written since the click holds the last part, R80.
        Do Until szoveg.Contains("R80 ") OrElse Now > kezdet.AddSeconds(60)
            Threading.Thread.Sleep(500)
            For Each pdf In IO.Directory.GetFiles(mappa, "*.pdf").Where(Function(x) IO.File.GetLastWriteTime(x) >= kezdet.AddSeconds(-1))
                Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                szoveg = p.StandardOutput.ReadToEnd()
            Next
        Loop
        ' pdftotext separates pages with a form feed.
        Dim oldalak = szoveg.Split(ChrW(12))
        Assert.Contains("1. oldal", oldalak(0))
        Assert.Contains("2. oldal", oldalak(1))
        Assert.Contains("R80 ", oldalak(1))
        f.Close()
    End Sub
End Class
