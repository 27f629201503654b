Public Class Form1
    ' The printout's lines, prepared on load; printing goes through them a page at a time.
    Friend sorok As New List(Of String)
    Private kovetkezo As Integer
    Private oldal As Integer
    Private betu As New Font(FontFamily.GenericMonospace, 9)

    ''' <summary>
    ''' Reads the job file (tnev.txt, one record a line, fields split by ;) and prepares the
    ''' printout in the job's language. A missing or unreadable job ends the program.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            uzenetek()
            Dim munkaszam = "", hatarido = "", elado = "", vevo = "", vagas = "", szelvagas = ""
            Dim tervek As New List(Of String())
            Dim alkatreszek As New List(Of String())
            For Each sor In IO.File.ReadAllLines(tnev & ".txt")
                Dim m = sor.Split(";"c)
                Select Case m(0)
                    Case "NYELV" : nyelv = Val(m(1))
                    Case "MUNKASZAM" : munkaszam = m(1)
                    Case "HATARIDO" : hatarido = m(1)
                    Case "ELADO" : elado = m(1)
                    Case "VEVO" : vevo = m(1)
                    Case "VAGAS" : vagas = m(1)
                    Case "SZELVAGAS" : szelvagas = m(1)
                    Case "TERV" : tervek.Add(m)
                    Case "ALK" : alkatreszek.Add(m)
                End Select
            Next

            ' TERV;boards;cut length m;cuts;yield % - the totals count every board cut to a plan.
            Dim tablak, osszVagas As Integer
            Dim osszHossz, kihozatal As Double
            For Each t In tervek
                Dim tablaDb = Val(t(1))
                tablak += tablaDb
                osszHossz += tablaDb * Val(t(2))
                osszVagas += tablaDb * Val(t(3))
                kihozatal += tablaDb * Val(t(4))
            Next

            sorok.Clear()
            sorok.Add(uzenet(77, nyelv) & munkaszam & "   " & uzenet(78, nyelv) & hatarido)
            sorok.Add(uzenet(82, nyelv) & elado)
            sorok.Add(uzenet(83, nyelv) & vevo)
            sorok.Add(tablak & " " & uzenet(69, nyelv) & ", " & tervek.Count & uzenet(76, nyelv) & ", " & vagas & uzenet(70, nyelv) & szelvagas & uzenet(71, nyelv))
            sorok.Add("")
            sorok.Add(uzenet(79, nyelv))
            For Each t In tervek
                sorok.Add(t(2).PadLeft(10) & t(3).PadLeft(11) & t(4).PadLeft(13))
            Next
            sorok.Add(uzenet(72, nyelv) & Format(osszHossz, "0.00") & uzenet(73, nyelv) & osszVagas & uzenet(74, nyelv) & uzenet(75, nyelv) & Format(kihozatal / tablak, "0.0") & "%")
            sorok.Add("")
            sorok.Add(tnev & uzenet(80, nyelv))

            ' ALK;HOSSZ;SZEL;DB;RSZ;MGJ;ELZ1;ELH1;ELZ2;ELH2;FORG - each H in a place is a long side,
            ' each S a short side that gets that edge material.
            Dim elanyagok As New Dictionary(Of String, Double)
            For Each a In alkatreszek
                sorok.Add(Join(a.Skip(1).Select(Function(x) x.PadRight(6)).ToArray()))
                For i = 6 To 8 Step 2
                    If a(i) <> "" Then
                        Dim hossz As Double
                        elanyagok.TryGetValue(a(i), hossz)
                        elanyagok(a(i)) = hossz + Val(a(3)) * (UBound(Split(a(i + 1), "H")) * Val(a(1)) + UBound(Split(a(i + 1), "S")) * Val(a(2)))
                    End If
                Next
            Next
            sorok.Add("")
            sorok.Add(uzenet(85, nyelv))
            For Each el In elanyagok
                sorok.Add(el.Key & ": " & el.Value)
            Next

            Text = tnev & uzenet(80, nyelv)
            nyomtatGomb.Text = uzenet(56, nyelv)
        Catch ex As Exception
            MsgBox(uzenet(15, nyelv) & uzenet(16, nyelv))
            Close()
        End Try
    End Sub

    Private Sub nyomtatas_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles nyomtatas.BeginPrint
        kovetkezo = 0
        oldal = 0
    End Sub

    Private Sub nyomtatas_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles nyomtatas.PrintPage
        ' Mono's PostScript printing takes a unit for a point (1/72 inch), MarginBounds counts 1/100.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not nyomtatas.PrintController.IsPreview Then e.Graphics.Transform = New Drawing2D.Matrix(0.72, 0, 0, 0.72, 0, 0)
        Dim bal = e.MarginBounds.Left, alja = e.MarginBounds.Bottom
        Dim y As Single = e.MarginBounds.Top
        Dim magassag = betu.GetHeight(e.Graphics)
        oldal += 1
        ' The last line of the page is kept for the page number.
        Do While kovetkezo < sorok.Count AndAlso y + 2 * magassag <= alja
            e.Graphics.DrawString(sorok(kovetkezo), betu, Brushes.Black, bal, y)
            y += magassag
            kovetkezo += 1
        Loop
        e.Graphics.DrawString(oldal & uzenet(81, nyelv), betu, Brushes.Black, bal, alja - magassag)
        e.HasMorePages = kovetkezo < sorok.Count
    End Sub

    Private Sub nyomtatGomb_Click(sender As Object, e As EventArgs) Handles nyomtatGomb.Click
        ' Under Mono the preview leaves its own controller on the document; this one prints.
        nyomtatas.PrintController = New Printing.StandardPrintController
        nyomtatas.Print()
    End Sub
End Class
