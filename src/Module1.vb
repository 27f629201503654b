''' <summary>
''' Holds the program's shared state and its start-up path. Main requires at least one command-line
''' argument, keeps the first one in tnev and then shows Form1 as a modal dialog, so the process
''' runs only as long as that dialog. The public fields are module-level, so every form and module
''' of the project reads and writes the same single copy. uzenetek fills the uzenet table with
''' user-facing texts, one row per message number and one column per language, and must run before
''' any entry is read, since until then every cell is Nothing.
''' </summary>
Module Module1
    Public param As String
    ''' <summary>
    ''' Main fills this from the first command-line argument before Form1 is shown.
    ''' </summary>
    Public tnev As String
    Public nyelv As Integer = 0
    Public megrendelo As Integer = 1
    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so this is 101 rows (0 to 100) by 3 columns (0 to
    ''' 2). uzenetek fills only rows 1 to 85 of columns 0 and 1, which leaves row 0, rows 86 to 100
    ''' and all of column 2 as Nothing; for example uzenet(90, 0) and uzenet(5, 2) read back
    ''' Nothing.
    ''' </summary>
    Public uzenet(100, 2) As String
    ''' <summary>
    ''' cmdArgs holds the command-line arguments without the executable's own path, so starting the
    ''' program with no arguments gives a Length of 0.
    ''' </summary>
    Sub Main(ByVal cmdArgs() As String)
        ' With no arguments the message box appears and End stops the whole process at once, so
        ' tnev is never set and Form1 never opens.
        If cmdArgs.Length < 1 Then
            MsgBox("hibás felhívás")
            End
        End If
        ' Only the first argument is kept; any further arguments are ignored.
        tnev = cmdArgs(0)

        ' ShowDialog uses the project's default Form1 instance and blocks until it closes, after
        ' which Main returns and the application ends. Form1 therefore always loads with tnev
        ' already set.
        Form1.ShowDialog()

    End Sub
    ''' <summary>
    ''' Consists only of plain assignments with no checks, so calling it again rewrites the same
    ''' values. The two languages are matched only by a shared row number, so a new message has to
    ''' be added at the same row in both blocks.
    ''' </summary>
    Sub uzenetek()
        ' Column 0 holds the Hungarian texts for rows 1 to 85.
        uzenet(1, 0) = "Be kell állítani a paramétereket"
        uzenet(2, 0) = "A program telepítése nem sikerült, újra kell futtatnia a telepítőt"
        uzenet(3, 0) = "A Leszabó program már fut"
        uzenet(4, 0) = "Kérem írja fel a hibakódot"
        uzenet(5, 0) = "A bemutató programmal csak 5 terv készíthető"
        uzenet(6, 0) = "Előbb a szabási méreteket kellene rögzíteni"
        uzenet(7, 0) = "Nincs ilyen etiket formátum"
        uzenet(8, 0) = "A vevőnév megadása kötelező"
        uzenet(9, 0) = "A cikkszám megadása kötelező"
        uzenet(10, 0) = "A cikknév megadása kötelező"
        uzenet(11, 0) = "A szélesség megadása kötelező"
        uzenet(12, 0) = "A hosszúság megadása kötelező"
        uzenet(13, 0) = "Hibás dátum"
        uzenet(14, 0) = "A rajzszám helyett az alkatrész sorszámot nyomtatja"
        uzenet(15, 0) = "Hiba történt a programban"
        ' Some entries, such as this one and rows 70 to 76, keep leading or trailing spaces or are
        ' single words. Those spaces become part of any text built from them.
        uzenet(16, 0) = " Lépjen ki és kezdje újra"
        uzenet(17, 0) = "Az importálás sikeres"
        uzenet(18, 0) = "Az importálás nem lehetséges"
        ' Each of rows 19 to 28 names a field after an arrow, and the field code after the arrow
        ' differs per column. For example, row 19 ends in HOSSZ here and in LUNG in column 1.
        uzenet(19, 0) = "Hibás mező : Hosszúság -->HOSSZ"
        uzenet(20, 0) = "Hibás mező : Szélesség -->SZEL"
        uzenet(21, 0) = "Hibás mező : Mennyiség -->DB"
        uzenet(22, 0) = "Hibás mező : Rajzszám -->RSZ"
        uzenet(23, 0) = "Hibás mező : Megjegyzés -->MGJ"
        uzenet(24, 0) = "Hibás mező : Éllezáró név 1. -->ELZ1"
        uzenet(25, 0) = "Hibás mező : Éllezáró hely 1. -->ELH1"
        uzenet(26, 0) = "Hibás mező : Éllezáró név 2. -->ELZ2"
        uzenet(27, 0) = "Hibás mező : Éllezáró hely 2. -->ELH2"
        uzenet(28, 0) = "Hibás mező : Forgathatóság -->FORG"
        uzenet(29, 0) = "A bemutató programban csak az első adatfelvitelt lehet menteni"
        uzenet(30, 0) = "A módosítások nem kerülnek mentésre"
        uzenet(31, 0) = "Bemutató programban törlés nem engedélyezett"
        uzenet(32, 0) = "fájl elkészült"
        uzenet(33, 0) = "Db"
        uzenet(34, 0) = "rekordot törölni akar"
        ' Row 53 packs a whole usage hint into one string, with colons and full stops as
        ' separators instead of line breaks.
        uzenet(35, 0) = "rekordot törölni akarja"
        uzenet(36, 0) = "Van már"
        uzenet(37, 0) = "cikkszám"
        uzenet(38, 0) = "túl nagy méret"
        uzenet(39, 0) = "Az etiket cimkéket rajzszám szerinti sorrendben nyomtatja"
        uzenet(40, 0) = "A Bemutató programban ez a funkció nem indítható"
        uzenet(41, 0) = "A tervezés már korábban elkészült"
        uzenet(42, 0) = "újra tervezi"
        uzenet(43, 0) = "A tervezés elkészült"
        uzenet(44, 0) = "tábla szabási terve"
        uzenet(45, 0) = "A tervezés még nem készült el"
        uzenet(46, 0) = "Mégis ki akar lépni"
        uzenet(47, 0) = "A Változásokat eldobja"
        uzenet(48, 0) = "Előbb jelölje ki az áthelyezni kívánt alkatrészt"
        uzenet(49, 0) = "Súlyos hiba történt"
        uzenet(50, 0) = "A Bemutató programban csak az első tábla rajza kerül kinyomtatásra"
        uzenet(51, 0) = "Hibás regisztrációs kód"
        uzenet(52, 0) = "A rajz alapján 2 táblát kell vágni"
        uzenet(53, 0) = "A rögzitett alkatrészek adatai.Egy kattintás:Megtekintés Lapozás: Le-fel nyil Dupla kattintás:Kiválasztás"
        uzenet(54, 0) = "Kilépés az adatbevitelből a módositások mentése nélkül"
        uzenet(55, 0) = "Megnevezés megadása vagy kiválasztása, az új megnevezéssel a lista bővül"
        uzenet(56, 0) = "Darabjegyzék nyomtatása"
        uzenet(57, 0) = "A módositott adatok elfogadása"
        uzenet(58, 0) = "Rajzszám megadása"
        uzenet(59, 0) = "A kiválasztott alkatrész hosszúsági és szélességi méretének cseréje"
        uzenet(60, 0) = "Az alkatrész szélességi méretének megadása mm-ben"
        uzenet(61, 0) = "A kiválasztott alkatrész törlése"
        uzenet(62, 0) = "Kilépés az adatbevitelből a rögzitett adatok mentésével"
        uzenet(63, 0) = "Az alkatrész darabszámának megadása"
        uzenet(64, 0) = "Élanyagfajta megadása vagy kiválasztása, az új élanyaggal a lista bővül"
        uzenet(65, 0) = "Az előforduló élanyag fajtája és szükséges hossza mm-ben"
        uzenet(66, 0) = "Az alkatrész tervezés során beforgatható: I-igen  / N-nem"
        uzenet(67, 0) = "Az élanyag helyének  kiválasztása"
        uzenet(68, 0) = "Az alkatrész hosszúsági méretének megadása mm-ben"
        uzenet(69, 0) = "tábla"
        uzenet(70, 0) = "mm-es vágással "
        uzenet(71, 0) = " mm szélvágással"
        uzenet(72, 0) = "Összesítő adatok -> Vágás:"
        uzenet(73, 0) = " méter "
        uzenet(74, 0) = "db "
        uzenet(75, 0) = " Kihozatal:"
        uzenet(76, 0) = " terv"
        uzenet(77, 0) = "Munkaszám: "
        uzenet(78, 0) = "Határidő: "
        uzenet(79, 0) = "Vágáshossz   Vágás db    Kihozatal"
        uzenet(80, 0) = " Darabjegyzék"
        uzenet(81, 0) = ". oldal"
        uzenet(82, 0) = "Eladó: "
        uzenet(83, 0) = "Vevő: "
        uzenet(84, 0) = "Megrendelő"
        uzenet(85, 0) = "Élanyagok"

        ' Column 1 holds the Romanian texts for the same row numbers, mostly written in capitals.
        uzenet(1, 1) = "TREBUIE SETATI PARAMETRI"
        uzenet(2, 1) = "INSTALAREA PROGRAMULUI NU A REUSIT,RULATI DIN NOU INSTALAREA"
        uzenet(3, 1) = "PROGRAMUL RULEAZA DEJA"
        uzenet(4, 1) = "AFISEAZA CODUL DE GRESEALA"
        uzenet(5, 1) = "PROGRAMUL DEMO RULEAZA DOAR 5 PROIECTE DE CROIRE"
        uzenet(6, 1) = "PENTRU INCEPUT TREBUIE INTRODUSE DIMENSIUNILE DE CROIRE"
        uzenet(7, 1) = "NU EXISTA ACEST FORMAT DE ETICHETA"
        uzenet(8, 1) = "OBLIGATORIU NUMELE CLIENTULUI"
        uzenet(9, 1) = "OBLIGATORIU NUMARUL ARTICOLULUI"
        uzenet(10, 1) = "OBLIGATORIU NUMELE ARTICOLULUI"
        uzenet(11, 1) = "OBLIGATORIU INTRODUCEREA LATIMI"
        uzenet(12, 1) = "OBLIGATORIU INTRODUCEREA LUNGIMI"
        uzenet(13, 1) = "VALORI GRESITE"
        uzenet(14, 1) = "IN LOCUL NR. DE DESEN SA SE PRINTEZE NR. DE ORDINE A PIESEI"
        uzenet(15, 1) = "ERORARE IN PROGRAM"
        uzenet(16, 1) = " IESITI SI INCEPETI DIN NOU"
        uzenet(17, 1) = "IMPORTARE REUSITA"
        uzenet(18, 1) = "IMPORTAREA NU SE POATE REALIZA"
        uzenet(19, 1) = "CAMP ERONAT: LUNGIME---- LUNG"
        uzenet(20, 1) = "CAMP ERONAT: LATIME---- LAT"
        uzenet(21, 1) = "CAMP ERONAT: CANTITATE---- BUC"
        uzenet(22, 1) = "CAMP ERONAT: NR. DESEN---- NR.DESEN"
        uzenet(23, 1) = "CAMP ERONAT: INSEMNARE---- INSE"
        uzenet(24, 1) = "CAMP ERONAT: NUME CANT1---- DCANT1"
        uzenet(25, 1) = "CAMP ERONAT: POZITIE CANT1---- PZCANT1"
        uzenet(26, 1) = "CAMP ERONAT: NUME CANT2---- CANT2"
        uzenet(27, 1) = "CAMP ERONAT: POZITIE CANT2---- PZCANT2"
        uzenet(28, 1) = "CAMP ERONAT: POSIBILITATE ROTIRE---- ROT"
        uzenet(29, 1) = "IN PROGRAMUL DEMO DOAR PRIMA VALOARE SE POATE SALVA"
        uzenet(30, 1) = "MODIFICARILE NU SE POT SALVA"
        uzenet(31, 1) = "IN PROGRAMUL DEMO STERGERILE NU SUNT PERMISE"
        uzenet(32, 1) = "FISIER FINALIZAT"
        uzenet(33, 1) = "BUC"
        uzenet(34, 1) = "DORITI SA STERGETI INREGISTRAREA"
        uzenet(35, 1) = "DORITI SA STERGETI O INREGISTRARE"
        uzenet(36, 1) = "EXISTA DEJA"
        uzenet(37, 1) = "NR. ARTICOL"
        uzenet(38, 1) = "DIMENSIUNE PREA MARE"
        uzenet(39, 1) = "PRINTEAZA ETICHETELE ARTICOLELOR IN ORDINEA NR. DE DESEN"
        uzenet(40, 1) = "IN PROGRAMUL DEMO ACEASTA FUNCTIE NU ESTE DISPONIBILA"
        uzenet(41, 1) = "PROIECTAREA  A  INCEPUT MAI DEVREME"
        uzenet(42, 1) = "PROIECTARE NOUA"
        uzenet(43, 1) = "PROIECTARE FINALIZATA"
        uzenet(44, 1) = "TABELUL DE CROIALA A PROIECTARI"
        uzenet(45, 1) = "PROIECTAREA INCA NU S-A FINALIZAT"
        uzenet(46, 1) = "DORITI TOTUSI  SA IESITI"
        uzenet(47, 1) = "RENUNTATI LA MODIFICARI"
        uzenet(48, 1) = "PRIMA DATA SELECTATI BUCATA CE SE DORESTE A FI REPOZITIONATA"
        uzenet(49, 1) = "APARITIE GRESEALA GRAVA"
        uzenet(50, 1) = "IN PROGRAMUL DEMO DOAR DESENUL PRIMEI COLI SE POATE PRINTA"
        uzenet(51, 1) = "COD DE INREGISTRARE GRESIT"
        uzenet(52, 1) = "BAZA DESENULUI SA PREZINTE 2 COLI LA TAIERE"
        uzenet(53, 1) = "INTRODUCERE VALORI PIESA.UN CLICK:INSPECTIE PAGINI: SAGEATA IN JOS  CLICK DUBLU:SELECTARE"
        uzenet(54, 1) = "IESIRE DIN BAZA DE DATE FARA SALVAREA MODIFICARILOR FACUTE"
        uzenet(55, 1) = "INTRODUCERE SAU SELECTARE DENUMIRE, EXTINZAND LISTA CU DENUMIREA NOUA"
        uzenet(56, 1) = "PRINTARE INSEMNARI BUCATA"
        uzenet(57, 1) = "RETINERE DATE MODIFICATE"
        uzenet(58, 1) = "INTRODUCERE NR.DESEN"
        uzenet(59, 1) = "LA PIESA SELECTATA SCHIMBATI LUNGIMEA SI LATIMEA"
        uzenet(60, 1) = "INTRODUCERE DIMENSIUNE DE LATIME A BUCATI IN mm"
        uzenet(61, 1) = "STERGE PIESA SELECTATA"
        uzenet(62, 1) = "IESIRE DIN BAZA DE DATE CU SALVAREA DATELOR INTRODUSE"
        uzenet(63, 1) = "INTRODUCERE  NUMAR LA PIESA"
        uzenet(64, 1) = "INTRODUCERE SAU SELECTARE CANT, EXTINZAND LISTA CU CANTUL NOU"
        uzenet(65, 1) = "AFISAREA TIPULUI DE CANT SI LUNGIMEA NECESARA IN mm"
        uzenet(66, 1) = "POSIBILITATE ROTIRE PIESA IN PROIECTARE: D- DA  / N- NU"
        uzenet(67, 1) = "ALEGETI POZITIA CANTULUI DORIT"
        uzenet(68, 1) = "INTRODUCERE DIMENSIUNE DE LUNGIME A BUCATI IN mm"
        uzenet(69, 1) = "PLACA"
        uzenet(70, 1) = "mm TAIERE "
        uzenet(71, 1) = " TIVIRE mm "
        uzenet(72, 1) = "DATE REZUMAT -> TAIERE: "
        uzenet(73, 1) = " METRU "
        uzenet(74, 1) = "BUC "
        uzenet(75, 1) = " PROCENTAJ:"
        uzenet(76, 1) = " PROCESARE"
        uzenet(77, 1) = "NR. LUCRARI: "
        uzenet(78, 1) = "DATA: "
        uzenet(79, 1) = "Lungimea de taiere Nr. taieturi Procentaj"
        uzenet(80, 1) = " Bucata lista"
        uzenet(81, 1) = ". pagina"
        uzenet(82, 1) = "Furnizor: "
        uzenet(83, 1) = "Client: "
        uzenet(84, 1) = "Client "
        ' Row 85 is the last filled row, so any higher row reads back Nothing in both columns.
        uzenet(85, 1) = "Grosime cant"

    End Sub

End Module
