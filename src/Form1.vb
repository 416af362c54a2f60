''' <summary>
''' Builds and checks dimensional formulas of the form first member ~ product of terms raised to
''' exponents. Each entry of Variables holds integer exponents of kg, M, Sec, C, Ohm, A and V. Load
''' fills that table from built-in entries, then from USERVARS.INI. Button1 sets the first member,
''' and Button2 appends terms to eSMber(1..MaxExp) while bExist gathers the dimensions they use.
''' Verification compares the exponent sums for each dimension. Calcul1 leads through SuivreCalcul
''' to CalculOk, which builds one equation per used dimension, solves it with Xissa and writes the
''' exponents back into the terms.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' CalculOk clears this array, then sets iX(k) to 1 for each term k whose exponent is unknown
    ''' (IsChoosed False). It uses the marks to drop the other columns, and later to hand solution n
    ''' to the n-th marked term.
    ''' </summary>
    Public iX(100) As Byte
    ''' <summary>
    ''' Row numbers of the seven dimensions in Asl and Bsl. Calcul and CalculOk reset them to 1..7.
    ''' When a dimension is absent they set its index to 8 and lower the indexes after it by one,
    ''' matching the rows that were moved up.
    ''' </summary>
    Public iKG, iMr, iSEC, iC, iOhm, iA, iV As Byte
    ''' <summary>
    ''' Asl holds the equation system: row i is one dimension, column k is term k, and the value is
    ''' that term's exponent in the dimension. PreCalcul writes the transpose of its square part
    ''' into Asl1 before logging.
    ''' </summary>
    Public Asl(200, 200), Asl1(200, 200) As Double
    ''' <summary>
    ''' Bsl is the right-hand side, the first member's exponents in the same row order as Asl.
    ''' XResSl receives the array returned by Xissa.
    ''' </summary>
    Dim Bsl(200), XResSl(200) As Double
    ''' <summary>
    ''' Solution of the last solve. Slot n belongs to unknown n; Xissa fills slots from 1.
    ''' </summary>
    Public XRes(200) As Double
    Public Nmat, Nmat1 As Integer
    Public IZR(10) As Short
    Dim EpsSl As Double
    Dim Niterations, NslDim As Integer
    ''' <summary>
    ''' Number of dimensions in which the first member's exponent is non-zero, set by Button1.
    ''' Calcul1 runs only a Verification when this exceeds the number of terms.
    ''' </summary>
    Public Nunit As Integer
    ''' <summary>
    ''' Number of dimensions used by the terms, which is the size of the square system passed to
    ''' Xissa. Calcul1 and PrepareMatrice count it from bExist. Calcul and CalculOk set it to 7 and
    ''' subtract one per absent dimension, which gives the same count.
    ''' </summary>
    Public ReelMax As Byte
    ''' <summary>
    ''' Button1 clears these flags, Button2 sets one for each dimension a new term uses, and
    ''' SupprimeItm rebuilds them from the remaining terms. Verification and the solvers read them
    ''' to decide which dimension rows exist.
    ''' </summary>
    Public bExist As bExst ' existence of kg/sec/m/c/.....
    ''' <summary>
    ''' Verification copies the first member's seven exponents here for display and comparison.
    ''' </summary>
    Public PremierMembre As Somm  ' kg  ,sec.m.c
    ''' <summary>
    ''' Verification sums term exponent times variable exponent into these fields. For example, F ~
    ''' m^1 a^1 gives Kg 1, M 1 and Sec -2.
    ''' </summary>
    Public DeuxiemeMembre As Somm ' Number of Kg in SecondMember Kg=2 so in my Matrix primary value=2

    ''' <summary>
    ''' Dimension exponents of term k, copied from Variables, plus IsChoosed. Calcul1 resets
    ''' IsChoosed to False for every term. A term still False when SuivreCalcul or PreCalcul runs
    ''' counts as an unknown.
    ''' </summary>
    Public Amatrix(200) As MatrixA
    ''' <summary>
    ''' Packed copy of the unknown terms, indexed 1 up to the number of unknowns in term order. MyI
    ''' maps each slot back to its term.
    ''' </summary>
    Public AmatrixA(200) As MatrixA
    ''' <summary>
    ''' First member's exponents as Doubles, used to fill Bsl.
    ''' </summary>
    Public Bmatrix As MatrixA
    Public Xmatrix As MatrixA
    ''' <summary>
    ''' Shape of the system when there are more terms than equations: n is ReelMax, m is MaxExp and
    ''' Manque is their difference, shown to the user through Form2.
    ''' </summary>
    Public Matrice As Matrix

    ''' <summary>
    ''' First member: iVar is its index in Variables (ComboBox1 index + 1), and sMember is the short
    ''' name used in the expression text.
    ''' </summary>
    Public sFMbr As Expressionn 'Premier Membre D'expression
    ''' <summary>
    ''' Button2 fills these from slot 1 up to MaxExp. Slots past MaxExp may keep old data and are
    ''' not read.
    ''' </summary>
    Public eSMber(200) As Expressionn 'Deuxiemes Membres d'expression et le Premier Variable est celui de sFMBr
    ''' <summary>
    ''' MyI(n) is the term number of unknown n, written by PreCalcul and SuivreCalcul. PreCalcul
    ''' uses it to put solution n back into the right term.
    ''' </summary>
    Public MyI(200) As Short
    ''' <summary>
    ''' MaxExp counts the terms currently in eSMber; MaxVar counts the entries of Variables listed
    ''' in the combo boxes.
    ''' </summary>
    Public MaxExp, MaxVar As Short  'Max Exposant et Variable
    ''' <summary>
    ''' Entries start at index 1: ListVars fills 1..26, and AJOUTVARFILE and AJOUTVARFILERT append
    ''' after MaxVar. No loader writes index 0.
    ''' </summary>
    Public Variables(200) As Variabl 'Nos Variables


    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Shows again the Abb button that Form1_Load hides, so it stays hidden while this form is
        ' open.
        Abb.ToolStripButton2.Visible = True
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Abb.ToolStripButton2.Visible = False
        ' The order matters. ListVars sets MaxVar to 26, and AJOUTVARFILE appends user records
        ' after that index and moves MaxVar. FillVar then lists entries 1..MaxVar in both combo
        ' boxes, so a combo index + 1 equals the Variables index.
        ListVars()
        AJOUTVARFILE()
        FillVar()
    End Sub
    Sub ListVars()
        ' Each entry sets its number, display name, short name, unit text and seven exponents. For
        ' example, acceleration has M 1, Sec -2 and the other five exponents 0.
        Variables(1).No = 1
        Variables(1).Name = "تسارع"
        Variables(1).Sec = -2
        Variables(1).M = 1
        Variables(1).Kg = 0
        Variables(1).C = 0
        Variables(1).Ohm = 0
        Variables(1).A = 0
        Variables(1).V = 0
        Variables(1).SmalleName = "a"
        Variables(1).Unity = "[M.S^-2]"

        Variables(2).No = 2
        Variables(2).Name = "تدفق كميّة الحركة"
        Variables(2).Sec = -2
        Variables(2).M = 1
        Variables(2).Kg = 1
        Variables(2).C = 0
        Variables(2).Ohm = 0
        Variables(2).A = 0
        Variables(2).V = 0
        Variables(2).SmalleName = "DQM"
        Variables(2).Unity = "[N=Kg.M.S^-2]"

        Variables(3).No = 3
        Variables(3).Name = "التدفق الحجمي"
        Variables(3).Sec = -1
        Variables(3).M = 3
        Variables(3).Kg = 0
        Variables(3).C = 0
        Variables(3).Ohm = 0
        Variables(3).A = 0
        Variables(3).V = 0
        Variables(3).SmalleName = "Q"
        Variables(3).Unity = "[M³.S^-1]"

        Variables(4).No = 4
        Variables(4).Name = "طاقة-استطاعة"
        Variables(4).Sec = -3
        Variables(4).M = 2
        Variables(4).Kg = 1
        Variables(4).C = 0
        Variables(4).Ohm = 0
        Variables(4).A = 0
        Variables(4).V = 0
        Variables(4).SmalleName = "E"
        Variables(4).Unity = "[Watt=Kg.M2.S^-3]"

        Variables(5).No = 5
        Variables(5).Name = "بعد-طول-عرض -ارتفاع"
        Variables(5).Sec = 0
        Variables(5).No = 1
        Variables(5).M = 1
        Variables(5).Kg = 0
        Variables(5).C = 0
        Variables(5).Ohm = 0
        Variables(5).A = 0
        Variables(5).V = 0
        Variables(5).SmalleName = "L"
        Variables(5).Unity = "[M]"

        Variables(6).No = 6
        Variables(6).Name = "قوّة"
        Variables(6).Sec = -2
        Variables(6).M = 1
        Variables(6).Kg = 1
        Variables(6).C = 0
        Variables(6).Ohm = 0
        Variables(6).A = 0
        Variables(6).V = 0
        Variables(6).SmalleName = "F"
        Variables(6).Unity = "[N=Kg.M.S^-2]"

        Variables(7).No = 7
        Variables(7).Name = "تردد"
        Variables(7).Sec = -1
        Variables(7).M = 0
        Variables(7).Kg = 0
        Variables(7).C = 0
        Variables(7).Ohm = 0
        Variables(7).A = 0
        Variables(7).V = 0
        Variables(7).SmalleName = "f"
        Variables(7).Unity = "[Hz=Sec^-1]"

        Variables(8).No = 8
        Variables(8).Name = "كتلة"
        Variables(8).Sec = 0
        Variables(8).M = 0
        Variables(8).Kg = 1
        Variables(8).C = 0
        Variables(8).Ohm = 0
        Variables(8).A = 0
        Variables(8).V = 0
        Variables(8).SmalleName = "m"

        Variables(8).Unity = "[Kg]"

        Variables(9).No = 9
        Variables(9).Name = "الكتلة الحجميّة"
        Variables(9).Sec = 0
        Variables(9).M = -3
        Variables(9).Kg = 1
        Variables(9).C = 0
        Variables(9).Ohm = 0
        Variables(9).A = 0
        Variables(9).V = 0
        Variables(9).SmalleName = "Rau"
        Variables(9).Unity = "[Kg.M^-3]"

        Variables(10).No = 10
        Variables(10).Name = "عزم"
        Variables(10).Sec = -2
        Variables(10).M = 2
        Variables(10).Kg = 1
        Variables(10).C = 0
        Variables(10).Ohm = 0
        Variables(10).A = 0
        Variables(10).V = 0
        Variables(10).SmalleName = "Mo"
        Variables(10).Unity = "[Kg.M^2.S^-2]"

        Variables(11).No = 11
        Variables(11).Name = "الرقم الموجي"
        Variables(11).Sec = 0
        Variables(11).M = -1
        Variables(11).Kg = 0
        Variables(11).SmalleName = "k"
        Variables(11).Unity = "[M^-1]"
        Variables(11).C = 0
        Variables(11).Ohm = 0
        Variables(11).A = 0
        Variables(11).V = 0
        Variables(12).No = 12
        Variables(12).Name = "الوزن الحجمي"
        Variables(12).Sec = -2
        Variables(12).M = -2
        Variables(12).Kg = 1
        Variables(12).C = 0
        Variables(12).Ohm = 0
        Variables(12).A = 0
        Variables(12).V = 0
        Variables(12).SmalleName = "γ"
        Variables(12).Unity = "[Kg.M^-1.S^-1]"

        Variables(13).No = 13
        Variables(13).Name = "ضغط-إجهاد "
        Variables(13).Sec = -2
        Variables(13).M = -1
        Variables(13).Kg = 1
        Variables(13).C = 0
        Variables(13).Ohm = 0
        Variables(13).A = 0
        Variables(13).V = 0
        Variables(13).SmalleName = "P"
        Variables(13).Unity = "[Pa=Kg.M^-1.S^-2]"

        Variables(14).No = 14
        Variables(14).Name = "كميّة الحركة"
        Variables(14).Sec = -1
        Variables(14).M = 1
        Variables(14).Kg = 1
        Variables(14).C = 0
        Variables(14).Ohm = 0
        Variables(14).A = 0
        Variables(14).V = 0
        Variables(14).SmalleName = "QDM"
        Variables(14).Unity = "[Kg.M.S^-1]"

        Variables(15).No = 15
        Variables(15).Name = "سطح"
        Variables(15).Sec = 0
        Variables(15).M = 2
        Variables(15).Kg = 0
        Variables(15).C = 0
        Variables(15).Ohm = 0
        Variables(15).A = 0
        Variables(15).V = 0
        Variables(15).SmalleName = "S"
        Variables(15).Unity = "[M²]"

        Variables(16).No = 16
        Variables(16).Name = "الزمن"
        Variables(16).Sec = 1
        Variables(16).M = 0
        Variables(16).Kg = 0
        Variables(16).C = 0
        Variables(16).Ohm = 0
        Variables(16).A = 0
        Variables(16).V = 0
        Variables(16).SmalleName = "t"
        Variables(16).Unity = "[Sec]"

        Variables(17).No = 17
        Variables(17).Name = "العمل"
        Variables(17).Sec = -2
        Variables(17).M = 2
        Variables(17).Kg = 1
        Variables(17).C = 0
        Variables(17).Ohm = 0
        Variables(17).A = 0
        Variables(17).V = 0
        Variables(17).SmalleName = "W"
        Variables(17).Unity = "[J=Kg.M².S^-2]"

        Variables(18).No = 18
        Variables(18).Name = "اللزوجة الحركيّة"
        Variables(18).Sec = -1
        Variables(18).M = 2
        Variables(18).Kg = 0
        Variables(18).C = 0
        Variables(18).Ohm = 0
        Variables(18).A = 0
        Variables(18).V = 0
        Variables(18).SmalleName = "ν"
        Variables(18).Unity = "[M².S^-1]"

        Variables(19).No = 19
        Variables(19).Name = "اللزوجة الديناميكية"
        Variables(19).Sec = -1
        Variables(19).M = -1
        Variables(19).Kg = 1
        Variables(19).C = 0
        Variables(19).Ohm = 0
        Variables(19).A = 0
        Variables(19).V = 0
        Variables(19).SmalleName = "µ"
        Variables(19).Unity = "[Kg.M^-1.S^-1]"

        Variables(20).No = 20
        Variables(20).Name = "السرعة"
        Variables(20).Sec = -1
        Variables(20).M = 1
        Variables(20).Kg = 0
        Variables(20).C = 0
        Variables(20).Ohm = 0
        Variables(20).A = 0
        Variables(20).V = 0
        Variables(20).SmalleName = "V"
        Variables(20).Unity = "[M.S^-1]"

        Variables(21).No = 21
        Variables(21).Name = "الحجم"
        Variables(21).Sec = 0
        Variables(21).M = 3
        Variables(21).Kg = 0
        Variables(21).C = 0
        Variables(21).Ohm = 0
        Variables(21).A = 0
        Variables(21).V = 0
        Variables(21).SmalleName = "VO"
        Variables(21).Unity = "[M³]"

        Variables(22).No = 22
        Variables(22).Name = "درجة الحرارة"
        Variables(22).Sec = 0
        Variables(22).M = 0
        Variables(22).Kg = 0
        Variables(22).C = 1
        Variables(22).Ohm = 0
        Variables(22).A = 0
        Variables(22).V = 0
        Variables(22).SmalleName = "T"
        Variables(22).Unity = "[C°]"

        Variables(23).No = 23
        Variables(23).Name = "المقاومة الكهربائيّة"
        Variables(23).Sec = 0
        Variables(23).M = 0
        Variables(23).Kg = 0
        Variables(23).C = 0
        Variables(23).Ohm = 1
        Variables(23).A = 0
        Variables(23).V = 0
        Variables(23).SmalleName = "ERES"
        Variables(23).Unity = "[Ohm]"

        Variables(24).No = 24
        Variables(24).Name = "شدّة التيّار"
        Variables(24).Sec = 0
        Variables(24).M = 0
        Variables(24).Kg = 0
        Variables(24).C = 0
        Variables(24).Ohm = 0
        Variables(24).A = 1
        Variables(24).V = 0
        Variables(24).SmalleName = "I"
        Variables(24).Unity = "[Ambr]"

        Variables(25).No = 25
        Variables(25).Name = "الجهد الكهربائي"
        Variables(25).Sec = 0
        Variables(25).M = 0
        Variables(25).Kg = 0
        Variables(25).C = 0
        Variables(25).Ohm = 0
        Variables(25).A = 0
        Variables(25).V = 1
        Variables(25).SmalleName = "Volt"
        Variables(25).Unity = "[Volt]"

        ' Entry 26 has exponent 1 in all seven dimensions, so a formula using it touches every row
        ' of the system.
        Variables(26).No = 26
        Variables(26).Name = "الجميع – لفحص البرنامج فقط"
        Variables(26).Sec = 1
        Variables(26).M = 1
        Variables(26).Kg = 1
        Variables(26).C = 1
        Variables(26).Ohm = 1
        Variables(26).A = 1
        Variables(26).V = 1
        Variables(26).SmalleName = "ALL"
        Variables(26).Unity = "[KG.M.Sec.C.Ohm.Amber.Vlt]"
        ' MaxVar must be set here before AJOUTVARFILE runs, because it numbers user records from
        ' MaxVar + 1, i.e. 27.
        MaxVar = 26
    End Sub
    Sub ListVars2()
        ' Alternative table of 21 entries that sets only M, Kg and Sec, so C, Ohm, A and V keep
        ' whatever the entry held before. It ends with MaxVar = 21.
        Variables(1).Name = "Dimension"
        Variables(1).Sec = 0
        Variables(1).No = 1
        Variables(1).M = 1
        Variables(1).Kg = 0
        Variables(1).SmalleName = "L"
        Variables(1).Unity = "[M]"

        Variables(2).No = 2
        Variables(2).Name = "Temps"
        Variables(2).Sec = 1
        Variables(2).M = 0
        Variables(2).Kg = 0
        Variables(2).SmalleName = "t"
        Variables(2).Unity = "[Sec]"

        Variables(3).No = 3
        Variables(3).Name = "Masse"
        Variables(3).Sec = 0
        Variables(3).M = 0
        Variables(3).Kg = 1
        Variables(3).SmalleName = "m"
        Variables(3).Unity = "[Kg]"

        Variables(4).No = 4
        Variables(4).Name = "Fréquence"
        Variables(4).Sec = -1
        Variables(4).M = 0
        Variables(4).Kg = 0
        Variables(4).SmalleName = "f"
        Variables(4).Unity = "[Hz=Sec^⁻1]"

        Variables(5).No = 5
        Variables(5).Name = "Nombre D'onde"
        Variables(5).Sec = 0
        Variables(5).M = -1
        Variables(5).Kg = 0
        Variables(5).SmalleName = "k"
        Variables(5).Unity = "[M^⁻1]"

        Variables(6).No = 6
        Variables(6).Name = "Vitesse"
        Variables(6).Sec = -1
        Variables(6).M = 1
        Variables(6).Kg = 0
        Variables(6).SmalleName = "V"
        Variables(6).Unity = "[M.S^⁻1]"

        Variables(7).No = 7
        Variables(7).Name = "Accélération"
        Variables(7).Sec = -2
        Variables(7).M = 1
        Variables(7).Kg = 0
        Variables(7).SmalleName = "a"
        Variables(7).Unity = "[M.S⁻²]"

        Variables(8).No = 8
        Variables(8).Name = "Force"
        Variables(8).Sec = -2
        Variables(8).M = 1
        Variables(8).Kg = 1
        Variables(8).SmalleName = "F"
        Variables(8).Unity = "[N=Kg.M.S⁻²]"

        Variables(9).No = 9
        Variables(9).Name = "Travail"
        Variables(9).Sec = -2
        Variables(9).M = 2
        Variables(9).Kg = 1
        Variables(9).SmalleName = "W"
        Variables(9).Unity = "[J=Kg.M².S⁻²]"

        Variables(10).No = 10
        Variables(10).Name = "Eneregie-Puissance"
        Variables(10).Sec = -3
        Variables(10).M = 2
        Variables(10).Kg = 1
        Variables(10).SmalleName = "E"
        Variables(10).Unity = "[Watt=Kg.M2.S⁻³]"

        Variables(11).No = 11
        Variables(11).Name = "Pression-Contrainte-Cisaillement "
        Variables(11).Sec = -2
        Variables(11).M = -1
        Variables(11).Kg = 1
        Variables(11).SmalleName = "P"
        Variables(11).Unity = "[Pa=Kg.M⁻1.S⁻²]"

        Variables(12).No = 12
        Variables(12).Name = "Débit Volumique"
        Variables(12).Sec = -1
        Variables(12).M = 3
        Variables(12).Kg = 0
        Variables(12).SmalleName = "Q"
        Variables(12).Unity = "[M³.S⁻1]"

        Variables(13).No = 13
        Variables(13).Name = "Masse Volumique"
        Variables(13).Sec = 0
        Variables(13).M = -3
        Variables(13).Kg = 1
        Variables(13).SmalleName = "Rau"
        Variables(13).Unity = "[Kg.M⁻³]"

        Variables(14).No = 14
        Variables(14).Name = "Moment"
        Variables(14).Sec = -2
        Variables(14).M = 2
        Variables(14).Kg = 1
        Variables(14).SmalleName = "Mo"
        Variables(14).Unity = "[Kg.M².S⁻²]"

        Variables(15).No = 15
        Variables(15).Name = "Quantité du mouvement"
        Variables(15).Sec = -1
        Variables(15).M = 1
        Variables(15).Kg = 1
        Variables(15).SmalleName = "QDM"
        Variables(15).Unity = "[Kg.M.S^⁻1]"

        Variables(16).No = 16
        Variables(16).Name = "Débit du qantité de mouvement"
        Variables(16).Sec = -2
        Variables(16).M = 1
        Variables(16).Kg = 1
        Variables(16).SmalleName = "DQDM"

        Variables(16).Unity = "[Kg.M.S⁻²]"

        Variables(17).No = 17
        Variables(17).Name = "Poids volumique"
        Variables(17).Sec = -2
        Variables(17).M = -2
        Variables(17).Kg = 1
        Variables(17).SmalleName = "γ"

        Variables(17).Unity = "[Kg.M^⁻1.S^⁻1]"

        Variables(18).No = 18
        Variables(18).Name = "Viscosité Cinématique"

        Variables(18).Sec = -1
        Variables(18).M = 2
        Variables(18).Kg = 0
        Variables(18).SmalleName = "ν"

        Variables(18).Unity = "[M².S^⁻1]"

        Variables(19).No = 19
        Variables(19).Name = "Viscosité Dynamique"

        Variables(19).Sec = -1
        Variables(19).M = -1
        Variables(19).Kg = 1
        Variables(19).SmalleName = "µ"

        Variables(19).Unity = "[Kg.M^⁻1.S^⁻1]"

        Variables(20).No = 20
        Variables(20).Name = "Surface"

        Variables(20).Sec = 0
        Variables(20).M = 2
        Variables(20).Kg = 0
        Variables(20).SmalleName = "S"
        Variables(20).Unity = "[M²]"

        Variables(21).No = 20
        Variables(21).Name = "Volume"

        Variables(21).Sec = 0
        Variables(21).M = 3
        Variables(21).Kg = 0
        Variables(21).SmalleName = "VO"
        Variables(21).Unity = "[M³]"
        MaxVar = 21

    End Sub
    ''' <summary>
    ''' Adds entries 1..MaxVar to both combo boxes in index order. It stores in nBrUnit the text of
    ''' the sum of the seven exponents: force gives 1 + 1 - 2 = "0", and volume gives "3".
    ''' </summary>
    Sub FillVar()
        Dim kVar As Short
        For kVar = 1 To MaxVar
            ' Items read "short name : name". Both boxes get the same list, which is why
            ' SelectedIndex + 1 works for either.
            ComboBox1.Items.Add(Variables(kVar).SmalleName & " : " & Variables(kVar).Name)
            ComboBox2.Items.Add(Variables(kVar).SmalleName & " : " & Variables(kVar).Name)
            Variables(kVar).nBrUnit = (Variables(kVar).Kg + Variables(kVar).M + Variables(kVar).A + Variables(kVar).Sec + Variables(kVar).C + Variables(kVar).Ohm + Variables(kVar).V)

        Next

    End Sub

    ''' <summary>
    ''' Adds only the entry at MaxVar to both combo boxes, for a variable appended after load. It
    ''' computes that entry's nBrUnit as FillVar does and closes the NewVar form.
    ''' </summary>
    Sub FillVarRT()

        Dim kVar As Short
        kVar = MaxVar
        ComboBox1.Items.Add(Variables(kVar).SmalleName & " : " & Variables(kVar).Name)
        ComboBox2.Items.Add(Variables(kVar).SmalleName & " : " & Variables(kVar).Name)
        Variables(kVar).nBrUnit = (Variables(kVar).Kg + Variables(kVar).M + Variables(kVar).A + Variables(kVar).Sec + Variables(kVar).C + Variables(kVar).Ohm + Variables(kVar).V)

        NewVar.Close()

    End Sub
    ''' <summary>
    ''' Rebuilds TextBox3 as first~{[numerator]/[denominator]}. Positive exponents go to the
    ''' numerator and negative ones to the denominator with the sign dropped; terms with exponent 0
    ''' are left out. Exponent 1 or -1 prints the bare name, and others print as (name^e), joined by
    ''' *. For example, V ~ L^1 t^-1 gives "V~{[L]/[t]}". On Error Resume Next lets a failing
    ''' statement be skipped.
    ''' </summary>
    Sub MakeExpression()
        On Error Resume Next

        TextBox3.Text = sFMbr.sMember & "~{["
        Dim kExp As Short
        Dim kExpC As Short = 0
        ' kExpC counts the positive terms written so far; the first one is written without a
        ' leading *.
        For kExp = 1 To MaxExp
            If (Math.Sign(eSMber(kExp).Exp) = 1) Then
                kExpC += 1
                If (kExpC = 1) Then
                    If (eSMber(kExp).Exp = 1) Then
                        TextBox3.Text = TextBox3.Text & eSMber(kExp).sMember
                    Else
                        TextBox3.Text = TextBox3.Text & "(" & eSMber(kExp).sMember & "^" & eSMber(kExp).Exp.ToString & ")"
                    End If
                Else
                    If (eSMber(kExp).Exp = 1) Then
                        TextBox3.Text = TextBox3.Text & "*" & eSMber(kExp).sMember
                    Else
                        TextBox3.Text = TextBox3.Text & "*(" & eSMber(kExp).sMember & "^" & eSMber(kExp).Exp.ToString & ")"
                    End If
                End If
            End If
        Next
        Dim kExpCN As Short = 0
        Dim Expression As String
        ' The denominator part is built only when some term is not positive. With no positive term
        ' it starts with "1]/[" so that the numerator reads 1.
        If (kExpC < MaxExp) Then
            If (kExpC = 0) Then
                Expression = "1]/["
            Else
                Expression = "]/["
            End If

            ' kExpCN plays the same role for negative terms. Writing -Exp prints the exponent
            ' without its minus sign, so Exp -2 gives (t^2).
            For kExp = 1 To MaxExp
                If (Math.Sign(eSMber(kExp).Exp) = -1) Then
                    kExpCN += 1
                    If (kExpCN = 1) Then
                        If (eSMber(kExp).Exp = -1) Then
                            Expression = Expression & eSMber(kExp).sMember
                        Else
                            Expression = Expression & "(" & eSMber(kExp).sMember & "^" & (-eSMber(kExp).Exp).ToString & ")"
                        End If
                    Else
                        If (eSMber(kExp).Exp = -1) Then
                            Expression = Expression & "*" & eSMber(kExp).sMember
                        Else
                            Expression = Expression & "*(" & eSMber(kExp).sMember & "^" & (-eSMber(kExp).Exp).ToString & ")"
                        End If
                    End If
                End If
            Next
        End If
        ' Skipped when Expression is exactly "1]/[", i.e. no term is positive or negative; the
        ' text then stays as first~{[. When every term is positive, Expression was never set,
        ' compares unequal, and only "]}" is added, e.g. "F~{[m*a]}".
        If Not (Expression = "1]/[") Then
            TextBox3.Text = TextBox3.Text & Expression & "]}"
        End If
    End Sub
    ''' <summary>
    ''' Writes the same text as MakeExpression but appends straight to TextBox3 and closes with "]}"
    ''' in every case. With only negative exponents it writes the 1 numerator, e.g. "V~{[1]/[t]}"
    ''' for V ~ t^-1.
    ''' </summary>
    Sub MakeExpressionA()
        On Error Resume Next

        TextBox3.Text = sFMbr.sMember & "~{["
        Dim kExp As Short
        Dim kExpC As Short = 0
        For kExp = 1 To MaxExp
            If (Math.Sign(eSMber(kExp).Exp) = 1) Then
                kExpC += 1
                If (kExpC = 1) Then
                    If (eSMber(kExp).Exp = 1) Then
                        TextBox3.Text = TextBox3.Text & eSMber(kExp).sMember
                    Else
                        TextBox3.Text = TextBox3.Text & "(" & eSMber(kExp).sMember & "^" & eSMber(kExp).Exp.ToString & ")"
                    End If
                Else
                    If (eSMber(kExp).Exp = 1) Then
                        TextBox3.Text = TextBox3.Text & "*" & eSMber(kExp).sMember
                    Else
                        TextBox3.Text = TextBox3.Text & "*(" & eSMber(kExp).sMember & "^" & eSMber(kExp).Exp.ToString & ")"
                    End If
                End If
            End If
        Next
        Dim kExpCN As Short = 0
        If (kExpC < MaxExp) Then
            If (kExpC = 0) Then
                TextBox3.Text = TextBox3.Text & "1]/["

            Else
                TextBox3.Text = TextBox3.Text & "]/["
            End If

            For kExp = 1 To MaxExp
                If (Math.Sign(eSMber(kExp).Exp) = -1) Then
                    kExpCN += 1
                    If (kExpCN = 1) Then
                        If (eSMber(kExp).Exp = -1) Then
                            TextBox3.Text = TextBox3.Text & eSMber(kExp).sMember
                        Else
                            TextBox3.Text = TextBox3.Text & "(" & eSMber(kExp).sMember & "^" & (-eSMber(kExp).Exp).ToString & ")"
                        End If
                    Else
                        If (eSMber(kExp).Exp = -1) Then
                            TextBox3.Text = TextBox3.Text & "*" & eSMber(kExp).sMember
                        Else
                            TextBox3.Text = TextBox3.Text & "*(" & eSMber(kExp).sMember & "^" & (-eSMber(kExp).Exp).ToString & ")"
                        End If
                    End If
                End If
            Next
        End If
        TextBox3.Text = TextBox3.Text & "]}"
    End Sub

    ''' <summary>
    ''' Removes term iItm (1-based) by moving later terms down one. The old last slot keeps its copy
    ''' but lies beyond MaxExp. The dimension flags are set again from the terms that stay.
    ''' </summary>
    Sub SupprimeItm(ByVal iItm As Short)
        Dim Itm As Short
        ' Moving terms down from iItm + 1 overwrites term iItm. For example, removing term 2 of 4
        ' copies 3 to 2 and 4 to 3, and MaxExp then becomes 3.
        If (MaxExp > 0) Then
            For Itm = iItm + 1 To MaxExp
                eSMber(Itm - 1) = eSMber(Itm)
            Next
        End If
        MaxExp -= 1
        ' A new bExst starts with every flag False, so the loop below sets only the dimensions
        ' still used by a remaining term.
        bExist = New bExst
        For Itm = 1 To MaxExp
            With Variables(eSMber(Itm).iVar)
                bExist.bKg = bExist.bKg Or Not (.Kg = 0)
                bExist.bM = bExist.bM Or Not (.M = 0)
                bExist.bS = bExist.bS Or Not (.Sec = 0)
                bExist.bC = bExist.bC Or Not (.C = 0)
                bExist.bOhm = bExist.bOhm Or Not (.Ohm = 0)
                bExist.bA = bExist.bA Or Not (.A = 0)
                bExist.bV = bExist.bV Or Not (.V = 0)
            End With
        Next
        ' Label20 showed the unit of the selected list entry, whose index no longer matches after
        ' the shift.
        Label20.Text = ""
    End Sub
    ''' <summary>
    ''' Sets the first member and starts a new formula by clearing the dimension flags, the terms
    ''' and the result labels. Nunit counts the first member's dimensions with a non-zero exponent.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        bExist.bKg = False
        bExist.bM = False
        bExist.bS = False
        bExist.bC = False
        bExist.bOhm = False
        bExist.bA = False
        bExist.bV = False
        ' ComboBox1 lists Variables from index 1 in order, so SelectedIndex + 1 is the table
        ' index. With no selection this is 0, an entry no loader fills.
        sFMbr.iVar = ComboBox1.SelectedIndex + 1
        Dim i As Short = sFMbr.iVar
        sFMbr.sMember = Variables(sFMbr.iVar).SmalleName
        ' The expression text restarts as just "name~"; MakeExpression rebuilds the rest when
        ' terms are added.
        TextBox3.Text = sFMbr.sMember & "~"
        Label19.Text = Variables(i).SmalleName & " : " & Variables(i).Name & " : " & Variables(i).Unity

        ' Force (Kg 1, M 1, Sec -2) gives Nunit 3. A dimension with exponent 0 is not counted.
        Nunit = 0
        If Not (Variables(i).A = 0) Then
            Nunit += 1
        End If
        If Not (Variables(i).C = 0) Then
            Nunit += 1
        End If
        If Not (Variables(i).Kg = 0) Then
            Nunit += 1
        End If
        If Not (Variables(i).M = 0) Then
            Nunit += 1
        End If
        If Not (Variables(i).Ohm = 0) Then
            Nunit += 1
        End If
        If Not (Variables(i).Sec = 0) Then
            Nunit += 1
        End If
        If Not (Variables(i).V = 0) Then
            Nunit += 1
        End If

        ' Setting MaxExp to 0 discards the previous terms; later additions overwrite their slots.
        MaxExp = 0
        ' Clears the exponent labels and check images that Verification fills, the term list and
        ' both result pictures, so nothing from the last formula stays on screen.
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
        Label22.Text = ""
        Label26.Text = ""
        Label30.Text = ""
        Label24.Text = ""
        Label21.Text = ""
        Label25.Text = ""
        Label29.Text = ""
        Label33.Text = ""
        Label34.Text = ""
        Label14.Image = Nothing
        Label15.Image = Nothing
        Label16.Image = Nothing
        Label1.Image = Nothing
        Label24.Image = Nothing
        Label28.Image = Nothing
        Label32.Image = Nothing
        ListBox1.Items.Clear()
        PicOK.Visible = False
        PicNo.Visible = False

    End Sub

    ''' <summary>
    ''' Appends one term chosen in ComboBox2, with an optional display name from TextBox1 and an
    ''' exponent from TextBox2. It then updates bExist, the expression text and the term list.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim kVar As Byte
        ' Button1 sets Label19, and Button3, PreCalcul and CalculOk clear it. Terms can therefore
        ' be added only after a first member is chosen for the current formula.
        If (Label19.Text = "") Then
            MsgBox("يجب أولا إدخال متحوّل الطرف الأوّل ")
            ComboBox2.Text = ""
        Else
            ' Nothing happens when no term variable is chosen.
            If Not (ComboBox2.Text = "") Then
                ' The count goes up first, so the new term is stored at slot MaxExp, slots being
                ' 1-based.
                MaxExp += 1
                kVar = ComboBox2.SelectedIndex + 1
                ' Each dimension the new variable uses turns its flag on. Flags are never turned
                ' off here, so they are the union over the terms; SupprimeItm sets them again.
                If Not (Variables(kVar).Kg = 0) Then
                    bExist.bKg = True
                End If
                If Not (Variables(kVar).M = 0) Then
                    bExist.bM = True
                End If
                If Not (Variables(kVar).Sec = 0) Then
                    bExist.bS = True
                End If
                If Not (Variables(kVar).C = 0) Then
                    bExist.bC = True
                End If
                If Not (Variables(kVar).Ohm = 0) Then
                    bExist.bOhm = True
                End If
                If Not (Variables(kVar).A = 0) Then
                    bExist.bA = True
                End If
                If Not (Variables(kVar).V = 0) Then
                    bExist.bV = True
                End If
                eSMber(MaxExp).iVar = ComboBox2.SelectedIndex + 1
                ' A name typed in TextBox1 replaces the variable's short name in the expression.
                ' The box is then emptied so the next term uses the default name.
                If Not (TextBox1.Text = "") Then
                    eSMber(MaxExp).sMember = TextBox1.Text
                    eSMber(MaxExp).iMember = MaxVar
                    TextBox1.Text = ""
                Else
                    eSMber(MaxExp).sMember = Variables(eSMber(MaxExp).iVar).SmalleName
                    eSMber(MaxExp).iMember = MaxVar
                End If
                ' Val reads the leading number of the text: "2" gives 2, "-0.5" gives -0.5 and
                ' empty text gives 0. The box is then reset to 1, the default exponent for the
                ' next term.
                eSMber(MaxExp).Exp = Val(TextBox2.Text)
                TextBox2.Text = "1"
                ' Refreshes the expression text and the term list, then hides the term input group
                ' until a variable is picked again.
                MakeExpression()
                FillListBox()
                GroupBox1.Visible = False
            End If


        End If

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Adds one line per term in term order, so list index i is term i + 1. The delete menu and
    ''' ListBox1_SelectedIndexChanged rely on this.
    ''' </summary>
    Sub FillListBox()
        ListBox1.Items.Clear()
        If (MaxExp > 0) Then
            Dim e, v As Short
            For e = 1 To MaxExp
                v = eSMber(e).iVar
                ListBox1.Items.Add(eSMber(e).sMember & " : " & Variables(v).Name)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Context-menu delete of the term selected in ListBox1.
    ''' </summary>
    Private Sub SupprimeLelelementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprimeLelelementToolStripMenuItem.Click
        Dim iItm As Short
        ' SelectedIndex is -1 when nothing is selected.
        iItm = ListBox1.SelectedIndex
        If (iItm < 0) Then
            MsgBox("اضغط أولاَ على العنصر الذي تريد حذفه بزر الفأرة الأيسر")
        Else
            ' List index 0 is term 1, hence the + 1. After removal, the text and list are rebuilt
            ' from the shifted terms.
            SupprimeItm(iItm + 1)
            MakeExpression()
            FillListBox()
        End If

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Shows the group holding the name and exponent boxes once a term variable is picked;
        ' Button2 hides it after adding the term.
        GroupBox1.Visible = True

    End Sub
    ''' <summary>
    ''' Counts the present dimensions into ReelMax, copies the term dimensions into Amatrix, logs
    ''' them to the console and calls Calcul. Log rows follow positions 1..ReelMax of the fixed
    ''' kg-to-V order, not the present dimensions.
    ''' </summary>
    Sub PrepareMatrice()
        Dim k, kvar, exp As Short
        Dim sVal As String
        ReelMax = 0
        If (bExist.bKg) Then
            ReelMax += 1
        End If
        If (bExist.bM) Then
            ReelMax += 1
        End If
        If (bExist.bS) Then
            ReelMax += 1
        End If
        If (bExist.bC) Then
            ReelMax += 1
        End If
        If (bExist.bOhm) Then
            ReelMax += 1
        End If
        If (bExist.bA) Then
            ReelMax += 1
        End If
        If (bExist.bV) Then
            ReelMax += 1
        End If
        ' Shows the dimension count in a message box before anything is built.
        MsgBox("ReelMax=" & ReelMax.ToString)

        ' Copies each term's dimensions from Variables into Amatrix; Calcul repeats the same copy.
        For k = 1 To MaxExp
            kvar = eSMber(k).iVar
            Amatrix(k).Kg = Variables(kvar).Kg
            Amatrix(k).M = Variables(kvar).M
            Amatrix(k).Sec = Variables(kvar).Sec
            Amatrix(k).C = Variables(kvar).C
            Amatrix(k).Ohm = Variables(kvar).Ohm
            Amatrix(k).A = Variables(kvar).A
            Amatrix(k).V = Variables(kvar).V
        Next

        ' Console log where row k lists every term's exponent in dimension k of the fixed kg-to-V
        ' order. For example, two terms with Kg 0 and 1 give "kg 0kg 1".
        For k = 1 To ReelMax
            sVal = ""
            For exp = 1 To MaxExp
                Select Case k
                    Case 1
                        sVal = sVal & "kg " & Amatrix(exp).Kg.ToString
                    Case 2
                        sVal = sVal & "M " & Amatrix(exp).M.ToString
                    Case 3
                        sVal = sVal & "S " & Amatrix(exp).Sec.ToString
                    Case 4
                        sVal = sVal & "C " & Amatrix(exp).C.ToString
                    Case 5
                        sVal = sVal & "Ohm " & Amatrix(exp).Ohm.ToString
                    Case 6
                        sVal = sVal & "A " & Amatrix(exp).A.ToString
                    Case 7
                        sVal = sVal & "V " & Amatrix(exp).V.ToString
                End Select
            Next
            Console.WriteLine(sVal)
        Next

        ' The first member's exponents form the right-hand side.
        Bmatrix.Kg = Variables(sFMbr.iVar).Kg
        Bmatrix.M = Variables(sFMbr.iVar).M
        Bmatrix.Sec = Variables(sFMbr.iVar).Sec
        Bmatrix.C = Variables(sFMbr.iVar).C
        Bmatrix.Ohm = Variables(sFMbr.iVar).Ohm
        Bmatrix.A = Variables(sFMbr.iVar).A
        Bmatrix.V = Variables(sFMbr.iVar).V
        ' Calcul rebuilds Amatrix, Bmatrix and Asl, and resets ReelMax by removing absent
        ' dimensions. It then opens Form2 or continues to SuivreCalcul, so the Bmatrix lines below
        ' are logged after that work.
        Calcul()
        ' One console line per Bmatrix component, the name followed by the exponent.
        sVal = "  bKG" + Bmatrix.Kg.ToString
        Console.WriteLine(sVal)
        sVal = "  bM" + Bmatrix.M.ToString
        Console.WriteLine(sVal)
        sVal = "  bSec" + Bmatrix.Sec.ToString
        Console.WriteLine(sVal)
        sVal = "  bSec" + Bmatrix.Sec.ToString
        Console.WriteLine(sVal)
        sVal = "  bC" + Bmatrix.C.ToString
        Console.WriteLine(sVal)
        sVal = "  bOhm" + Bmatrix.Ohm.ToString
        Console.WriteLine(sVal)
        sVal = "  bA" + Bmatrix.A.ToString
        Console.WriteLine(sVal)
        sVal = "  bV" + Bmatrix.V.ToString
        Console.WriteLine(sVal)

        ' ReelMax here is the value Calcul left. When terms outnumber the used dimensions, every
        ' term is listed in Form2 together with how many exponents the user must give.
        If (MaxExp > ReelMax) Then
            Matrice.n = ReelMax
            Matrice.m = MaxExp
            Matrice.Manque = MaxExp - ReelMax
            Dim ivar As Short
            Dim mVar As Short
            For mVar = 1 To MaxExp
                ivar = eSMber(mVar).iVar
                Form2.ListBox1.Items.Add(Variables(ivar).SmalleName & " : " & Variables(ivar).Name)
            Next
            Form2.Label1.Text = "Le nombre des inconnues est plus important que le nombre" +
            " des équations vous devez donc donner des valeurs aux inconnues débordées choisir(cocher)" +
            " lesquelles  et donner une valeur puis cliquer sur Entrer" +
            "              Pour cette exemple vous devez donner l'exponentielle pour (" + Str(Matrice.Manque) + ") des variables du deuxième membre"
            Form2.Show()
        Else
            Calcul()
        End If

    End Sub
    ''' <summary>
    ''' Recomputes both sides for each dimension and marks each of the seven with the PicOK or PicNo
    ''' image.
    ''' </summary>
    Sub Verification()

        ' Both result pictures are hidden first, so only the new outcome is shown.
        PicOK.Visible = False
        PicNo.Visible = False

        Dim kval, ivar As Short
        ivar = sFMbr.iVar
        ' The first member's exponents, stored as Singles.
        PremierMembre.Kg = Variables(ivar).Kg
        PremierMembre.M = Variables(ivar).M
        PremierMembre.Sec = Variables(ivar).Sec
        PremierMembre.C = Variables(ivar).C
        PremierMembre.A = Variables(ivar).A
        PremierMembre.Ohm = Variables(ivar).Ohm
        PremierMembre.V = Variables(ivar).V
        ' The sums restart at 0, so an earlier check does not add into this one.
        DeuxiemeMembre.Kg = 0.0
        DeuxiemeMembre.M = 0.0
        DeuxiemeMembre.Sec = 0.0
        DeuxiemeMembre.A = 0.0
        DeuxiemeMembre.C = 0.0
        DeuxiemeMembre.Ohm = 0.0
        DeuxiemeMembre.V = 0.0

        ' For each dimension flagged in bExist, adds term exponent times variable exponent.
        ' Unflagged dimensions stay 0, which is also what the sum would give, since no term uses
        ' them. For F ~ m^1 a^1: Kg 1*1 + 0*1 = 1, M 0 + 1 = 1, Sec 0 + (-2) = -2.
        For kval = 1 To MaxExp
            ivar = eSMber(kval).iVar
            If bExist.bKg Then
                DeuxiemeMembre.Kg += Variables(ivar).Kg * eSMber(kval).Exp
            End If
            If (bExist.bM = True) Then
                DeuxiemeMembre.M += Variables(ivar).M * eSMber(kval).Exp
            End If
            If (bExist.bS) Then
                DeuxiemeMembre.Sec += Variables(ivar).Sec * eSMber(kval).Exp
            End If
            If (bExist.bC) Then
                DeuxiemeMembre.C += Variables(ivar).C * eSMber(kval).Exp
            End If
            If (bExist.bA) Then
                DeuxiemeMembre.A += Variables(ivar).A * eSMber(kval).Exp
            End If
            If (bExist.bOhm) Then
                DeuxiemeMembre.Ohm += Variables(ivar).Ohm * eSMber(kval).Exp
            End If
            If (bExist.bV) Then
                DeuxiemeMembre.V += Variables(ivar).V * eSMber(kval).Exp
            End If


        Next

        ' Labels 8, 9, 10, 22, 26, 30 and 34 show the first member's kg, M, Sec, C, Ohm, A and V.
        ' Labels 11, 12, 13, 21, 25, 29 and 33 show the sums in the same order.
        Label8.Text = PremierMembre.Kg.ToString
        Label9.Text = PremierMembre.M.ToString
        Label10.Text = PremierMembre.Sec.ToString
        Label22.Text = PremierMembre.C.ToString
        Label26.Text = PremierMembre.Ohm.ToString
        Label30.Text = PremierMembre.A.ToString
        Label34.Text = PremierMembre.V.ToString

        Label11.Text = DeuxiemeMembre.Kg.ToString
        Label12.Text = DeuxiemeMembre.M.ToString
        Label13.Text = DeuxiemeMembre.Sec.ToString
        Label21.Text = DeuxiemeMembre.C.ToString
        Label25.Text = DeuxiemeMembre.Ohm.ToString
        Label29.Text = DeuxiemeMembre.A.ToString
        Label33.Text = DeuxiemeMembre.V.ToString

        ' Err counts dimensions whose two sides differ; each one gets the PicNo image, and matches
        ' get PicOK. A dimension used by the first member but by no term compares its exponent
        ' with 0 and fails. The comparison is exact Single equality, so 0.999999 and 1 differ.
        Dim Err As Short = 0
        If PremierMembre.Kg = DeuxiemeMembre.Kg Then
            Label16.Image = PicOK.Image
        Else
            Label16.Image = PicNo.Image
            Err += 1
        End If

        If PremierMembre.M = DeuxiemeMembre.M Then
            Label15.Image = PicOK.Image
        Else
            Err += 1
            Label15.Image = PicNo.Image
        End If

        If PremierMembre.Sec = DeuxiemeMembre.Sec Then
            Label14.Image = PicOK.Image
        Else
            Label14.Image = PicNo.Image
            Err += 1
        End If

        If PremierMembre.C = DeuxiemeMembre.C Then
            Label1.Image = PicOK.Image
        Else
            Label1.Image = PicNo.Image
            Err += 1
        End If
        If PremierMembre.Ohm = DeuxiemeMembre.Ohm Then
            Label24.Image = PicOK.Image
        Else
            Label24.Image = PicNo.Image
            Err += 1
        End If
        If PremierMembre.A = DeuxiemeMembre.A Then
            Label28.Image = PicOK.Image
        Else
            Label28.Image = PicNo.Image
            Err += 1
        End If
        If PremierMembre.V = DeuxiemeMembre.V Then
            Label32.Image = PicOK.Image
        Else
            Label32.Image = PicNo.Image
            Err += 1
        End If

        ' One mismatch is enough to show PicNo.
        If (Err = 0) Then
            PicOK.Visible = True
        Else
            PicNo.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Variant for kg, M and Sec only. nMatch counts matches, and success means the matches equal
    ''' ReelMax.
    ''' </summary>
    Sub VerificationA()
        PicOK.Visible = False
        PicNo.Visible = False

        Dim kval, ivar As Short
        ivar = sFMbr.iVar
        PremierMembre.Kg = Variables(ivar).Kg
        PremierMembre.M = Variables(ivar).M
        PremierMembre.Sec = Variables(ivar).Sec
        ' There is no bExist test here, so all three sums are built for every term.
        DeuxiemeMembre.Kg = 0
        DeuxiemeMembre.M = 0
        DeuxiemeMembre.Sec = 0

        For kval = 1 To MaxExp
            ivar = eSMber(kval).iVar
            DeuxiemeMembre.Kg += Variables(ivar).Kg * eSMber(kval).Exp
            DeuxiemeMembre.M += Variables(ivar).M * eSMber(kval).Exp
            DeuxiemeMembre.Sec += Variables(ivar).Sec * eSMber(kval).Exp
        Next

        Label8.Text = PremierMembre.Kg.ToString
        Label9.Text = PremierMembre.M.ToString
        Label10.Text = PremierMembre.Sec.ToString

        Label11.Text = DeuxiemeMembre.Kg.ToString
        Label12.Text = DeuxiemeMembre.M.ToString
        Label13.Text = DeuxiemeMembre.Sec.ToString
        ' nMatch rises once per matching dimension and is then compared with ReelMax. With ReelMax
        ' 3, kg, M and Sec all matching shows PicOK, and two matches show PicNo.
        Dim nMatch As Short = 0

        If PremierMembre.Kg = DeuxiemeMembre.Kg Then
            Label16.Image = PicOK.Image
            nMatch += 1
        Else
            Label16.Image = PicNo.Image
        End If
        If PremierMembre.M = DeuxiemeMembre.M Then
            Label15.Image = PicOK.Image
            nMatch += 1
        Else
            Label15.Image = PicNo.Image
        End If
        If PremierMembre.Sec = DeuxiemeMembre.Sec Then
            Label14.Image = PicOK.Image
            nMatch += 1
        Else
            Label14.Image = PicNo.Image
        End If
        If (nMatch = ReelMax) Then
            PicOK.Visible = True
        Else
            PicNo.Visible = True
        End If

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Checks the current exponents, then clears Label19 so Button2 refuses new terms until
        ' Button1 sets a first member again.
        Verification()
        Label19.Text = ""
    End Sub

    ''' <summary>
    ''' End stops the whole program at once.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        End
    End Sub

    Private Sub ListBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.MouseEnter

    End Sub

    Private Sub ListBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.MouseLeave

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim iItm, ivar As Short
        ' List index + 1 is the term number, and the label shows that term's short name and unit.
        ' A cleared list gives index -1, so term 0 and entry 0 are read, which no loader fills.
        iItm = ListBox1.SelectedIndex() + 1
        ivar = eSMber(iItm).iVar
        Label20.Text = Variables(ivar).SmalleName & " : " & Variables(ivar).Unity
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' When the typed text equals one fixed value, the box's Tag is shown in a message box.
        If (TextBox1.Text = "bjanetaljerd") Then
            MsgBox(TextBox1.Tag)
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Button5 starts the solving path through Calcul1.
        Calcul1()
    End Sub
    ''' <summary>
    ''' An alternative to SuivreCalcul plus CalculOk. It numbers the unknown terms; in the square
    ''' case it packs their columns from AmatrixA into Asl, logs the system to 1.txt, solves it with
    ''' Xissa and puts each solution back through MyI.
    ''' </summary>
    Sub PreCalcul()
        ' Form2 is closed before Amatrix.IsChoosed is read.
        Form2.Close()
        Dim kvar, kexp, iVar, NoEx, iLigne As Short
        NoEx = 0
        kexp = 0
        For kvar = 1 To MaxExp
            Select Case kvar
                Case 1
                    If bExist.bKg Then
                        kexp += 1
                    End If
                Case 2
                    If bExist.bM Then
                        kexp += 1
                    End If
                Case 3
                    If bExist.bS Then
                        kexp += 1
                    End If
                Case 4
                    If bExist.bC Then
                        kexp += 1
                    End If
                Case 5
                    If bExist.bOhm Then
                        kexp += 1
                    End If
                Case 6
                    If bExist.bA Then
                        kexp += 1
                    End If
                Case 7
                    If bExist.bV Then
                        kexp += 1
                    End If
            End Select

            ' Each term not chosen becomes the next unknown. NoEx numbers it, iDe3 and iX on the
            ' term hold that number, MyI maps it back, and AmatrixA keeps its dimensions. Four
            ' terms with term 2 chosen give unknowns 1, 2, 3 = terms 1, 3, 4.
            If (Amatrix(kvar).IsChoosed = False) Then
                NoEx += 1
                eSMber(kvar).iDe3 = NoEx
                eSMber(kvar).iX = NoEx
                MyI(NoEx) = kvar
                AmatrixA(NoEx).Kg = Amatrix(kvar).Kg
                AmatrixA(NoEx).M = Amatrix(kvar).M
                AmatrixA(NoEx).Sec = Amatrix(kvar).Sec
                AmatrixA(NoEx).C = Amatrix(kvar).C
                AmatrixA(NoEx).Ohm = Amatrix(kvar).Ohm
                AmatrixA(NoEx).A = Amatrix(kvar).A
                AmatrixA(NoEx).V = Amatrix(kvar).V

            End If
        Next
        ' There are still more unknowns than equations. The remaining terms are listed in Form2
        ' again with how many are left; 4 unknowns and ReelMax 3 leave 1.
        If (NoEx > ReelMax) Then
            Form2.Label1.Text = "Vous n'avez pas tout choisi il vous restera encore (" + Str(NoEx - ReelMax) + ") des variables du deuxième membre ! ce qui est déjà choisi n'est plus sur la liste ci-dessous"
            kexp = 0
            For kvar = 1 To MaxExp
                Select Case kvar
                    Case 1
                        If bExist.bKg Then
                            kexp += 1
                        End If
                    Case 2
                        If bExist.bM Then
                            kexp += 1
                        End If
                    Case 3
                        If bExist.bS Then
                            kexp += 1
                        End If
                    Case 4
                        If bExist.bC Then
                            kexp += 1
                        End If
                    Case 5
                        If bExist.bOhm Then
                            kexp += 1
                        End If
                    Case 6
                        If bExist.bA Then
                            kexp += 1
                        End If
                    Case 7
                        If bExist.bV Then
                            kexp += 1
                        End If
                End Select
                If (Amatrix(kvar).IsChoosed = False) Then
                    iVar = eSMber(kvar).iVar
                    Form2.ListBox1.Items.Add(Variables(iVar).SmalleName & " : " & Variables(iVar).Name)
                End If
            Next
            Form2.Show()
        Else
            ' Square case: one equation per used dimension and one unknown per column. With fewer
            ' unknowns than equations nothing is solved.
            If (NoEx = ReelMax) Then
                kexp = 0
                For kvar = 1 To ReelMax
                    ' kexp counts the present dimensions among positions 1..kvar. Unknown kvar is
                    ' written to column kvar, the column whose solution XRes(kvar) goes to MyI(kvar).
                    Select Case kvar
                        Case 1
                            If bExist.bKg Then
                                kexp += 1
                            End If
                        Case 2
                            If bExist.bM Then
                                kexp += 1
                            End If
                        Case 3
                            If bExist.bS Then
                                kexp += 1
                            End If
                        Case 4
                            If bExist.bC Then
                                kexp += 1
                            End If
                        Case 5
                            If bExist.bOhm Then
                                kexp += 1
                            End If
                        Case 6
                            If bExist.bA Then
                                kexp += 1
                            End If
                        Case 7
                            If bExist.bV Then
                                kexp += 1
                            End If
                    End Select
                    ' iVar runs over the seven dimensions, whatever the number of terms, and
                    ' iLigne advances only for those present, so rows are packed in the order kg, M,
                    ' Sec, C, Ohm, A, V.
                    iLigne = 0
                    For iVar = 1 To 7
                        Select Case iVar
                            Case 1
                                If bExist.bKg Then
                                    iLigne += 1
                                    Asl(iLigne, kvar) = AmatrixA(kvar).Kg
                                End If
                            Case 2
                                If bExist.bM Then
                                    iLigne += 1
                                    Asl(iLigne, kvar) = AmatrixA(kvar).M
                                End If
                            Case 3
                                If bExist.bS Then
                                    iLigne += 1
                                    Asl(iLigne, kvar) = AmatrixA(kvar).Sec
                                End If
                            Case 4
                                If bExist.bC Then
                                    iLigne += 1
                                    Asl(iLigne, kvar) = AmatrixA(kvar).C
                                End If
                            Case 5
                                If bExist.bOhm Then
                                    iLigne += 1
                                    Asl(iLigne, kvar) = AmatrixA(kvar).Ohm
                                End If
                            Case 6
                                If bExist.bA Then
                                    iLigne += 1
                                    Asl(iLigne, kvar) = AmatrixA(kvar).A
                                End If
                            Case 7
                                If bExist.bV Then
                                    iLigne += 1
                                    Asl(iLigne, kvar) = AmatrixA(kvar).V
                                End If
                        End Select
                    Next
                Next

                ' Bsl is packed in the same dimension order as the Asl rows, so row i of both
                ' describes the same dimension.
                iLigne = 0
                For iVar = 1 To 7
                    Select Case iVar
                        Case 1
                            If bExist.bKg Then
                                iLigne += 1
                                Bsl(iLigne) = Bmatrix.Kg
                            End If
                        Case 2
                            If bExist.bM Then
                                iLigne += 1
                                Bsl(iLigne) = Bmatrix.M
                            End If
                        Case 3
                            If bExist.bS Then
                                iLigne += 1
                                Bsl(iLigne) = Bmatrix.Sec
                            End If
                        Case 4
                            If bExist.bC Then
                                iLigne += 1
                                Bsl(iLigne) = Bmatrix.C
                            End If
                        Case 5
                            If bExist.bOhm Then
                                iLigne += 1
                                Bsl(iLigne) = Bmatrix.Ohm
                            End If
                        Case 6
                            If bExist.bA Then
                                iLigne += 1
                                Bsl(iLigne) = Bmatrix.A
                            End If
                        Case 7
                            If bExist.bV Then
                                iLigne += 1
                                Bsl(iLigne) = Bmatrix.V
                            End If
                    End Select
                Next

                ' Asl1 receives the transpose of the ReelMax by ReelMax block and is used only for
                ' the log.
                For iVar = 1 To ReelMax
                    For kvar = 1 To ReelMax
                        Asl1(iVar, kvar) = Asl(kvar, iVar)
                    Next
                Next
                ' The log goes to 1.txt, opened for output relative to the current directory,
                ' which replaces any earlier content. File number 10 must not be in use.
                FileOpen(10, "1.txt", OpenMode.Output)
                Dim sLine As String
                sLine = "_________________ASL1_________________"
                For iVar = 1 To ReelMax
                    For kvar = 1 To ReelMax
                        sLine = "Asl(" + Str(iVar) + "," + Str(kvar) + ")=" + Str(Asl1(iVar, kvar))
                        PrintLine(10, sLine)
                    Next
                Next

                sLine = "_________________ASL_________________"
                PrintLine(10, sLine)
                For iVar = 1 To ReelMax
                    For kvar = 1 To ReelMax
                        sLine = "Asl(" + Str(iVar) + "," + Str(kvar) + ")=" + Str(Asl(iVar, kvar))
                        PrintLine(10, sLine)
                    Next
                Next

                sLine = "_________________B_________________"
                PrintLine(10, sLine)
                For iVar = 1 To ReelMax
                    sLine = "Bsl(" + Str(iVar) + ")=" + Str(Bsl(iVar))
                    PrintLine(10, sLine)
                Next
                FileClose(10)
                ' Xissa reduces Asl and Bsl in place, because an array passed ByVal still refers
                ' to the caller's array. It returns the solution in slots 1..ReelMax, and XRes
                ' then refers to that same returned array.
                XResSl = Xissa(Asl, Bsl, ReelMax)
                XRes = XResSl
                NoEx = 0
                ' Solution n becomes the exponent of term MyI(n); unknowns with MyI 0 are skipped.
                ' Each value is also shown in a message box.
                For kvar = 1 To ReelMax
                    If (MyI(kvar) > 0) Then
                        NoEx = MyI(kvar)
                        eSMber(NoEx).Exp = XRes(kvar)
                        MsgBox("es(" + Str(NoEx) + ")=" + Str(XRes(kvar)))
                    End If
                Next
                ' Rechecks the formula with the new exponents, rewrites the expression, and clears
                ' Label19 so a new first member must be chosen before terms are added.
                Verification()
                MakeExpression()
                Label19.Text = ""

            End If
        End If
    End Sub
    ''' <summary>
    ''' Solves a fixed 3 by 3 example by Jacobi iteration and shows the solution in message boxes.
    ''' It reads no form state, and its arrays are all local.
    ''' </summary>
    Sub SysLinOrigin()
        Dim Aa(100, 100), X(100), X1, Ar1(100, 100) As Double
        Dim MM, N, I, J, k As Integer
        Dim IMax(100), Ep As Double
        Dim Vs(100), Bml(100) As Double
        Dim Ad(100, 100), Aut(100, 100), Aut1(100, 100), Asom(100, 100), Aprod(100, 100), Fn(100), Fn1, Vn(100) As Double
        ' MM  Nombre maximum d'iterations

        MM = 1000

        ' Ep is the stop tolerance on the residual, and MM caps the number of iterations at 1000.
        Ep = 0.000001
        'N =  Nombre d'Inconnues et Equations
        ' A 3 Equations à 3 Inconnues
        N = 3
        Aa(1, 1) = 2
        Aa(1, 2) = 1
        Aa(1, 3) = 0.5
        Aa(2, 1) = 0.5
        Aa(2, 2) = 2
        Aa(2, 3) = 3
        Aa(3, 1) = 2
        Aa(3, 2) = 9
        Aa(3, 3) = 2
        ' B
        Bml(1) = 1
        Bml(2) = 2
        Bml(3) = 3
        '-------------------
        'STEP  1
        X1 = 0
        ' IMax(j) = 1 marks column j as already taken as some row's pivot column.
        IMax(1) = 0
        ' Step 1 keeps a copy of the rows in Ar1 and of the right-hand side in Fn before rows are
        ' moved.
        For I = 1 To N
            For J = 1 To N
                Ar1(I, J) = Aa(I, J)
            Next J
            Fn(I) = Bml(I)
        Next I
        'STEP 2
        For I = 1 To N
            ' For each row, picks among the free columns the one with the largest absolute value;
            ' the >= test lets a later column win ties. The choice goes in Vs(I). Here row 1 picks
            ' column 1, row 2 picks column 3 (3 beats 2), and row 3 picks column 2 (9), so Vs = 1,
            ' 3, 2.
            For J = 1 To N
                ' Recherche du Pivot maximum en valeurs absolues
                If Math.Abs(Aa(I, J)) >= X1 And Not (IMax(J) = 1) Then
                    'Stockage du maximum en X1
                    X1 = Math.Abs(Aa(I, J))
                    'L'indice du pivot de la valeur Maximum
                    Vs(I) = J
                End If
            Next J
            X1 = 0
            ' The chosen column is marked as taken, and X1 is reset so the next row's search
            ' starts from 0.
            k = Vs(I)
            IMax(k) = 1
        Next I

        'Transfert de ligne I à la place du pivot
        For I = 1 To N
            For J = 1 To N
                Aa(Vs(I), J) = Ar1(I, J)
                Bml(Vs(I)) = Fn(I)
            Next J
        Next I

        '1/PIVOT NORMALISATION
        'LINEAR SYSTEM DESCOMPOSITION       A=S+D+T
        '                           Ou:     S triangulaire superieure
        '                                   T triangulaire inferieure
        '                                   D Diagonal
        For I = 1 To N
            ' Splits A into its diagonal, its strictly upper part Aut and its strictly lower part
            ' Aut1. Ad stores the inverse of the diagonal, here 1/2, 1/9 and 1/3. A zero diagonal
            ' element gives an infinite Double.
            For J = 1 To N
                Aprod(I, J) = 0
                Asom(I, J) = 0
                If I = J Then
                    Ad(I, J) = 1 / Aa(I, J)
                    Aut(I, J) = 0
                    Aut1(I, J) = 0

                Else
                    If J > I Then
                        Aut(I, J) = Aa(I, J) ' Matrice triangulaire Supérieure
                        Aut1(I, J) = 0
                        Ad(I, J) = 0
                    Else
                        Aut1(I, J) = Aa(I, J) ' Matrice triangulaire Inferieure
                        Ad(I, J) = 0
                        Aut(I, J) = 0
                    End If

                End If

            Next J
        Next I

        ' Asom is lower plus upper, the off-diagonal part of A.
        For I = 1 To N
            For J = 1 To N
                Asom(I, J) = Aut1(I, J) + Aut(I, J)
            Next J
        Next I

        ' D-1 * (S+T)
        For I = 1 To N
            ' Aprod = D^-1 (L + U), the Jacobi iteration matrix.
            For J = 1 To N
                For k = 1 To N
                    Aprod(I, J) = Aprod(I, J) + Ad(I, k) * Asom(k, J)
                Next k
            Next J
        Next I

        'RESOLTION ITERATIVE-----------------------------
        For I = 1 To N
            ' Starts from x = 0, and Fn becomes D^-1 b. Each step below then computes x = D^-1 b -
            ' D^-1 (L + U) x.
            X(I) = 0
            Vn(I) = 0
            Fn(I) = Ad(I, I) * Bml(I)
        Next I

        For k = 1 To MM
            ' Reaching the last allowed iteration shows a message and leaves without showing a
            ' solution.
            If k = MM Then
                MsgBox("NE CONVERGE PAS")
                Exit Sub
            End If

            ' Vn gets Aprod times the previous x, so all components update together from the old
            ' values, as Jacobi requires.
            For J = 1 To N
                For I = 1 To N
                    Vn(J) = Vn(J) + Aprod(J, I) * X(I)
                Next I
            Next J

            For J = 1 To N
                X(J) = Fn(J) - Vn(J)
                Vn(J) = 0
            Next J
            Fn1 = 0
            ' N / 2 is 1.5, which converts to the Integer 2. The stop test therefore uses the
            ' residual b - A x of row 2 only, and stops when its absolute value is at most Ep.
            I = N / 2
            For J = 1 To N
                Fn1 = Fn1 + X(J) * Aa(I, J)
            Next J
            Fn1 = Bml(I) - Fn1
            '+++++++++++ TEST D'ARRET D'ITERATION-----------------
            If Math.Abs(Fn1) <= Ep Then Exit For

        Next k

        'STEP 3  AFFICHEGE------------------------------
        For J = 1 To N
            ' The solution is stored in column N + 1 of the local matrix and shown one value per
            ' message box.
            Aa(J, N + 1) = X(J)
            MsgBox(X(J).ToString)
        Next J
    End Sub
    ''' <summary>
    ''' Uses the same Jacobi method as SysLinOrigin on another fixed 3 by 3 system, with tolerance
    ''' 0.001, and writes the result to XResSl and the console. It has no non-convergence message:
    ''' after MM steps the last iterate is kept.
    ''' </summary>
    Sub SysLin()
        Dim Aa(100, 100), X(100), X1, Ar1(100, 100) As Double
        Dim MM, N, I, J, k As Integer
        Dim IMax(100), Ep As Double
        Dim Vs(100), Bml(100) As Double
        Dim Ad(100, 100), Aut(100, 100), Aut1(100, 100), Asom(100, 100), Aprod(100, 100), Fn(100), Fn1, Vn(100) As Double
        ' MM caps the iterations and Ep is the residual tolerance, as in SysLinOrigin.
        MM = 1000
        Ep = 0.001
        N = 3

        Aa(1, 1) = 1
        Aa(1, 2) = -3
        Aa(1, 3) = 1

        Aa(2, 1) = 0
        Aa(2, 2) = 1
        Aa(2, 3) = 0


        Aa(3, 1) = 0
        Aa(3, 2) = 0
        Aa(3, 3) = -1
        '-------------------
        Bml(1) = -2
        Bml(2) = 1
        Bml(3) = -2

        X1 = 0
        IMax(1) = 0
        For I = 1 To N
            For J = 1 To N
                Ar1(I, J) = Aa(I, J)
            Next J
            Fn(I) = Bml(I)
        Next I
        ' recherche du pivot maximum
        For I = 1 To N
            For J = 1 To N
                If Math.Abs(Aa(I, J)) >= X1 And Not (IMax(J) = 1) Then
                    X1 = Math.Abs(Aa(I, J))
                    Vs(I) = J
                End If
            Next J
            X1 = 0
            k = Vs(I)
            IMax(k) = 1
        Next I

        ' Here the right-hand side entry moves once per row, after that row's coefficients.
        For I = 1 To N
            For J = 1 To N
                Aa(Vs(I), J) = Ar1(I, J)
            Next J
            Bml(Vs(I)) = Fn(I)
        Next I
        '1/PIVOT NORMALISATION
        For I = 1 To N
            For J = 1 To N
                Aprod(I, J) = 0
                Asom(I, J) = 0
                If I = J Then
                    Ad(I, J) = 1 / Aa(I, J)
                    Aut(I, J) = 0
                    Aut1(I, J) = 0
                Else
                    If J > I Then
                        Aut(I, J) = Aa(I, J)
                        Aut1(I, J) = 0
                        Ad(I, J) = 0
                    Else
                        Aut1(I, J) = Aa(I, J)
                        Ad(I, J) = 0
                        Aut(I, J) = 0
                    End If
                End If
            Next J
        Next I
        For I = 1 To N
            For J = 1 To N
                Asom(I, J) = Aut1(I, J) + Aut(I, J)
            Next J
        Next I
        For I = 1 To N
            For J = 1 To N
                For k = 1 To N
                    Aprod(I, J) = Aprod(I, J) + Ad(I, k) * Asom(k, J)
                Next k
            Next J
        Next I
        For I = 1 To N
            X(I) = 0
            Vn(I) = 0
            Fn(I) = Ad(I, I) * Bml(I)
        Next I
        For k = 1 To MM
            For J = 1 To N
                For I = 1 To N
                    Vn(J) = Vn(J) + Aprod(J, I) * X(I)
                Next I
            Next J
            For J = 1 To N
                X(J) = Fn(J) - Vn(J)
                Vn(J) = 0
            Next J
            Fn1 = 0
            I = N / 2
            For J = 1 To N
                Fn1 = Fn1 + X(J) * Aa(I, J)
            Next J
            Fn1 = Bml(I) - Fn1
            If Math.Abs(Fn1) <= Ep Then Exit For
        Next k
        For J = 1 To N
            ' XResSl(1..3) receives the result, which is also shown and logged as x(j)=value.
            XResSl(J) = X(J)
            MsgBox(X(J).ToString)
            Console.WriteLine("x(" + J.ToString + ")=" + Str(X(J)))

        Next J
    End Sub
    ''' <summary>
    ''' Solves three equations in three unknowns by direct elimination.
    ''' </summary>
    Function Solve3Eq3Inconnues(ByVal A(,) As Double, ByVal B() As Double) As Double()
        Dim S, s1, k0, k1, k2, kd As Double
        ' Eliminates x1 by cross-multiplying with A(1,1). Equations 1 and 2 give k0*x2 + k1*x3 =
        ' kd, and equations 1 and 3 give k2*x2 + s1*x3 = S.
        k0 = A(1, 1) * A(2, 2) - A(1, 2) * A(2, 1) ' Eq1 avec Eq2
        k1 = A(2, 3) * A(1, 1) - A(1, 3) * A(2, 1) ' Eq1 avec Eq2
        kd = B(2) * A(1, 1) - B(1) * A(2, 1) ' Eq1 avec Eq2
        k2 = A(1, 1) * A(3, 2) - A(3, 1) * A(1, 2) ' Eq1 avec Eq3
        s1 = A(3, 3) * A(1, 1) - A(1, 3) * A(3, 1) ' Eq1 avec Eq3
        S = B(3) * A(1, 1) - B(1) * A(3, 1) ' Eq1 avec Eq3

        Dim er, ek, e1, D As Double
        ' Eliminating x2 from those two gives x3 = er = (S*k0 - k2*kd) / (s1*k0 - k2*k1); x2 = e1
        ' follows from the first, and x1 from equation 1. With A = identity and B = (1, 2, 3): k0
        ' = 1, k1 = 0, kd = 2, k2 = 0, s1 = 1, S = 3, so er = 3, e1 = 2, x1 = 1. A zero A(1,1), k0
        ' or D gives an infinite or NaN Double.
        ek = S * k0 - k2 * kd
        D = s1 * k0 - k2 * k1
        er = ek / D
        e1 = (kd - k1 * er) / k0

        ek = (B(1) - A(1, 2) * e1 - A(1, 3) * er) / A(1, 1)
        ' The solution goes to XRes(1..3) in the order x1, x2, x3, and to the console.
        XRes(1) = ek
        XRes(2) = e1
        XRes(3) = er
        Console.WriteLine(ek.ToString)
        Console.WriteLine(e1.ToString)
        Console.WriteLine(er.ToString)

    End Function
    ''' <summary>
    ''' Elimination on an augmented matrix whose right-hand side sits in column N+1, and M is the
    ''' last column swapped and reduced. A pivot with absolute value at most EPS, a final A(N,N)
    ''' included, jumps to QESingulier. Xd has slots 0 to 10.
    ''' </summary>
    Function GauSSysLin(ByVal A(,) As Double, ByVal N As Integer, ByVal M As Integer, ByVal EPS As Double) As Double()

        Dim DUMMY, k As Double
        Dim Xd(10) As Double
        ' A message box appears on each call before any work is done.
        MsgBox("A tester avant d'être utilisé")

        Dim I As Integer
        Dim J As Integer
        Dim k1 As Integer
        Dim x As Integer
        For I = 1 To N - 1
            J = I
            For x = I + 1 To N
                If Math.Abs(A(J, I)) < Math.Abs(A(x, I)) Then J = x
            Next x
            If J > I Then
                For k1 = I To M
                    DUMMY = A(I, k1)
                    A(I, k1) = A(J, k1)
                    A(J, k1) = DUMMY
                Next k1
            End If
            If Math.Abs(A(I, I)) > EPS Then

                For x = I + 1 To N
                    k = A(x, I) / A(I, I)
                    For J = I To M
                        A(x, J) = A(x, J) - A(I, J) * k
                    Next J
                Next x
            Else
                GoTo QESingulier
            End If
        Next I

        ' The final pivot A(N,N) gets its own test because the loop above stops at N - 1.
        If Math.Abs(A(N, N)) > EPS Then
            k1 = N + 1

            ' Back substitution in column N+1. Row I's right side is divided by its pivot, then
            ' subtracted, times A(J,I), from every row above. For A = [2 1 | 5; 1 3 | 10] with M =
            ' 3, elimination gives row 2 = [0 2.5 | 7.5], so x2 = 3, row 1's right side becomes 5
            ' - 3 = 2, and x1 = 1.
            For I = N To 1 Step -1

                A(I, k1) = A(I, k1) / A(I, I)
                Xd(I) = A(I, k1)
                For J = 1 To I - 1
                    A(J, k1) = A(J, k1) - A(J, I) * A(I, k1)
                    Xd(J) = A(J, k1)
                    Console.WriteLine(Xd(J).ToString)
                Next J
            Next I
            Return Xd
        End If
QESingulier:
        ' Debugger.Break signals a breakpoint to a debugger, and then End ends the program.
        System.Diagnostics.Debugger.Break()
        End
    End Function

    Private Sub AproposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ContenanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AproposToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Solves the N by N system A*x = B (1-based) by Gaussian elimination with row swaps, followed
    ''' by back substitution, and returns x in slots 1..N.
    ''' </summary>
    Function Xissa(ByVal A(,) As Double, ByVal B() As Double, ByVal N As Integer) As Double()

        Dim B1(), k, XR(), XS As Double
        ' B1 holds a row during swaps; XR gets slots 0..N, with the solution in 1..N.
        ReDim B1(N + 1), XR(N)

        Dim I As Integer
        Dim J As Integer
        Dim K0 As Integer
        Dim K1 As Integer
        Dim K2 As Integer

        'STEP 1
        K0 = 1
        ' K0 is the pivot row and K1 the pivot column. Both start at 1 and advance together, so
        ' the pivot is the diagonal element. Column N needs no elimination, so the loop stops at N
        ' - 1.
        For K1 = K0 To N - 1

            ' Any row below with a larger absolute value in column K1 is swapped with the pivot
            ' row over columns K0..N, and its B entry goes with it. The pivot row therefore ends
            ' with the largest value. Columns left of K0 were cleared in these rows by earlier
            ' steps.
            For J = K0 + 1 To N
                If Math.Abs(A(K0, K1)) < Math.Abs(A(J, K1)) Then
                    For I = K0 To N
                        B1(I) = A(K0, I)
                        A(K0, I) = A(J, I)
                        A(J, I) = B1(I)
                    Next I
                    XS = B(K0)
                    B(K0) = B(J)
                    B(J) = XS
                End If
                ' When row J, not the last, has 0 in column K1, it is swapped with the first later
                ' row that has a non-zero entry there. The GoTo leaves that search after one swap.
                If (J < N) Then
                    If (A(J, K1) = 0) Then
                        For K2 = J + 1 To N
                            If Not (A(K2, K1) = 0) Then
                                For I = K0 To N
                                    B1(I) = A(J, I)
                                    A(J, I) = A(K2, I)
                                    A(K2, I) = B1(I)
                                Next
                                XS = B(J)
                                B(J) = B(K2)
                                B(K2) = XS
                                GoTo FIN_DR
                            End If

                        Next K2

                    End If
                End If

FIN_DR:
            Next J

            'STEP 3
            For J = K0 + 1 To N
                ' Row J becomes k times the pivot row minus row J, with k = A(J,K1)/A(K0,K1),
                ' which makes A(J,K1) zero. The signs flip, but the equation keeps its solutions.
                ' Rows already 0 in column K1, and the case of a zero pivot, are left unchanged.
                If Not (A(K0, K1) = 0) And Not (A(J, K1) = 0) Then

                    k = A(J, K1) / A(K0, K1)
                    For I = K0 To N
                        A(J, I) = k * A(K0, I) - A(J, I)
                    Next I
                    B(J) = B(K0) * k - B(J)
                End If
            Next

            K0 = K0 + 1
        Next K1

        ' Back substitution: XR(N) = B(N)/A(N,N), then XR(I) = (B(I) - sum of A(I,J)*XR(J) for J >
        ' I) / A(I,I). For A = [2 1; 1 3] and B = (5, 10), step 3 gives row 2 = [0 -2.5] and B(2)
        ' = 2.5 - 10 = -7.5, so XR(2) = 3 and XR(1) = (5 - 3)/2 = 1. A zero diagonal gives an
        ' infinite or NaN Double.
        XR(N) = B(N) / A(N, N)
        XS = 0

        For I = N - 1 To 1 Step -1
            For J = I + 1 To N
                XS = XS + XR(J) * A(I, J)
            Next
            XR(I) = (B(I) - XS) / A(I, I)
            XS = 0
        Next
        ' A and B were changed in place, so the caller's arrays now hold the reduced system.
        Return XR
    End Function
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub Button2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Disposed

    End Sub

    ''' <summary>
    ''' Builds the full seven-row system from the terms and first member, removes the rows of
    ''' dimensions no term uses, then either asks Form2 for extra exponents or continues with
    ''' SuivreCalcul. It logs the system at the end.
    ''' </summary>
    Sub Calcul()
        Dim kVar, kVarB As Short
        Dim iBvar As Short
        ' Copies each term's dimensions into Amatrix and the first member's into Bmatrix, as
        ' Calcul1 does, but leaves IsChoosed untouched.
        kVarB = sFMbr.iVar
        For kVar = 1 To MaxExp
            iBvar = eSMber(kVar).iVar
            Amatrix(kVar).Kg = Variables(iBvar).Kg
            Amatrix(kVar).M = Variables(iBvar).M
            Amatrix(kVar).Sec = Variables(iBvar).Sec
            Amatrix(kVar).C = Variables(iBvar).C
            Amatrix(kVar).Ohm = Variables(iBvar).Ohm
            Amatrix(kVar).A = Variables(iBvar).A
            Amatrix(kVar).V = Variables(iBvar).V
        Next

        Bmatrix.Kg = Variables(kVarB).Kg
        Bmatrix.M = Variables(kVarB).M
        Bmatrix.Sec = Variables(kVarB).Sec
        Bmatrix.C = Variables(kVarB).C
        Bmatrix.Ohm = Variables(kVarB).Ohm
        Bmatrix.A = Variables(kVarB).A
        Bmatrix.V = Variables(kVarB).V
        ' Row indexes start as kg 1, M 2, Sec 3, C 4, Ohm 5, A 6, V 7.
        iKG = 1
        iMr = 2
        iSEC = 3
        iC = 4
        iOhm = 5
        iA = 6
        iV = 7


        ' Fills all seven dimension rows; column k holds the exponents of Amatrix entry k.
        For kVarB = 1 To MaxVar
            Asl(iKG, kVarB) = Amatrix(kVarB).Kg
            Asl(iMr, kVarB) = Amatrix(kVarB).M
            Asl(iSEC, kVarB) = Amatrix(kVarB).Sec
            Asl(iC, kVarB) = Amatrix(kVarB).C
            Asl(iOhm, kVarB) = Amatrix(kVarB).Ohm
            Asl(iA, kVarB) = Amatrix(kVarB).A
            Asl(iV, kVarB) = Amatrix(kVarB).V
        Next


        Bsl(iKG) = Bmatrix.Kg
        Bsl(iMr) = Bmatrix.M
        Bsl(iSEC) = Bmatrix.Sec
        Bsl(iC) = Bmatrix.C
        Bsl(iOhm) = Bmatrix.Ohm
        Bsl(iA) = Bmatrix.A
        Bsl(iV) = Bmatrix.V

        ' ReelMax starts at 7 (iV) and loses one for each absent dimension below.
        ReelMax = iV

        ' An absent dimension's row is removed by moving every later row up one (columns 1..7),
        ' together with Bsl. Its index becomes 8, and later indexes drop by one so they still name
        ' their rows. With only kg, M and Sec used, C, Ohm, A and V are removed in turn, and
        ' ReelMax ends at 3 with rows 1..3 being kg, M, Sec.
        If Not bExist.bKg Then
            For kVarB = iKG To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next
            iKG = 8
            iMr -= 1
            iSEC -= 1
            iC -= 1
            iOhm -= 1
            iA -= 1
            iV -= 1
            ReelMax -= 1
        End If


        If Not bExist.bM Then
            For kVarB = iMr To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next

            iMr = 8
            iSEC -= 1
            iC -= 1
            iOhm -= 1
            iA -= 1
            iV -= 1
            ReelMax -= 1
        End If

        If Not bExist.bS Then
            For kVarB = iSEC To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next

            ReelMax -= 1
            iSEC = 8
            iC -= 1
            iOhm -= 1
            iA -= 1
            iV -= 1
        End If
        If Not bExist.bC Then
            For kVarB = iC To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next
            ReelMax -= 1
            iC = 8
            iOhm -= 1
            iA -= 1
            iV -= 1
        End If

        If Not bExist.bOhm Then
            For kVarB = iOhm To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next
            ReelMax -= 1
            iOhm = 8
            iA -= 1
            iV -= 1
        End If

        If Not bExist.bA Then
            For kVarB = iA To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next
            ReelMax -= 1
            iA = 8
            iV -= 1
        End If

        If Not bExist.bV Then
            For kVarB = iV To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next
            iV = 8
            ReelMax -= 1
        End If


        ' With more terms than used dimensions, every term is listed in Form2 with Manque, the
        ' number of extra exponents; 4 terms over 3 dimensions gives 1. Otherwise SuivreCalcul
        ' continues.
        If (MaxExp > ReelMax) Then
            Matrice.n = ReelMax
            Matrice.m = MaxExp
            Matrice.Manque = MaxExp - ReelMax
            Dim ivar As Short
            Dim mVar As Short
            For mVar = 1 To MaxExp
                ivar = eSMber(mVar).iVar
                Form2.ListBox1.Items.Add(Variables(ivar).SmalleName & " : " & Variables(ivar).Name)
            Next
            Form2.Label1.Text = "Le nombre des inconnues est plus important que le nombre" +
            " des équations vous devez donc donner des valeurs aux inconnues débordées choisir(cocher)" +
            " lesquelles  et donner une valeur puis cliquer sur Entrer" +
            "              Pour cette exemple vous devez donner l'exponentielle pour (" + Str(Matrice.Manque) + ") des variables du deuxième membre"
            Form2.Show()
        Else
            SuivreCalcul()

        End If
        MsgBox("ReelMax=" & ReelMax.ToString)
        ' Writes the ReelMax by ReelMax block of Asl and Bsl to 2.txt relative to the current
        ' directory, replacing earlier content. If SuivreCalcul reached CalculOk, Asl and Bsl were
        ' rebuilt and reduced in place by Xissa, so the log shows that reduced system.
        FileOpen(20, "2.txt", OpenMode.Output)

        Dim sLine As String
        sLine = "_________________ASL_________________"
        PrintLine(20, sLine)
        For iBvar = 1 To ReelMax
            For kVarB = 1 To ReelMax
                sLine = "Asl(" + Str(iBvar) + "," + Str(kVarB) + ")=" + Str(Asl(iBvar, kVarB))
                PrintLine(20, sLine)
            Next
        Next

        sLine = "_________________B_________________"
        PrintLine(20, sLine)
        For iBvar = 1 To ReelMax
            sLine = "Bsl(" + Str(iBvar) + ")=" + Str(Bsl(iBvar))
            PrintLine(20, sLine)
        Next

        FileClose(20)


    End Sub
    ''' <summary>
    ''' Collects the unknown terms and either asks Form2 for more choices or hands the square case
    ''' to CalculOk.
    ''' </summary>
    Sub SuivreCalcul()
        ' Closes Form2, then numbers the terms whose IsChoosed is False as unknowns 1, 2 and so
        ' on. The number goes in iDe3 and iX, the term in MyI, and its dimensions in AmatrixA.
        Form2.Close()
        Dim kvar, kexp, iVar As Short
        kexp = 0

        For kvar = 1 To MaxExp
            If (Amatrix(kvar).IsChoosed = False) Then
                kexp += 1
                eSMber(kvar).iDe3 = kexp
                eSMber(kvar).iX = kexp
                MyI(kexp) = kvar
                AmatrixA(kexp).Kg = Amatrix(kvar).Kg
                AmatrixA(kexp).M = Amatrix(kvar).M
                AmatrixA(kexp).Sec = Amatrix(kvar).Sec
                AmatrixA(kexp).C = Amatrix(kvar).C
                AmatrixA(kexp).Ohm = Amatrix(kvar).Ohm
                AmatrixA(kexp).A = Amatrix(kvar).A
                AmatrixA(kexp).V = Amatrix(kvar).V

            End If
        Next
        ' With too many unknowns, Form2 lists only the remaining ones and says how many must still
        ' be given. Exactly ReelMax unknowns go on to CalculOk; fewer do nothing further.
        If (kexp > ReelMax) Then
            Form2.Label1.Text = "Vous n'avez pas tout choisi il vous restera encore (" + Str(kexp - ReelMax) + ") des variables du deuxième membre ! ce qui est déjà choisi n'est plus sur la liste ci-dessous"
            kexp = 0
            For kvar = 1 To MaxExp
                If (Amatrix(kvar).IsChoosed = False) Then
                    iVar = eSMber(kvar).iVar
                    Form2.ListBox1.Items.Add(Variables(iVar).SmalleName & " : " & Variables(iVar).Name)
                End If
            Next
            Form2.Show()
        Else
            If (kexp = ReelMax) Then
                CalculOk()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Solves the square case: it keeps the unknown terms' columns, removes the rows of unused
    ''' dimensions, and writes Xissa's solution into the unknown terms' exponents.
    ''' </summary>
    Sub CalculOk()
        ' il ya égalité
        Dim k As Short
        Dim kvar, kExp, iBvar, ikVar, kVarB As Byte

        ' Starts again from the full seven-row system, whatever Calcul did earlier to Asl and the
        ' row indexes.
        iKG = 1
        iMr = 2
        iSEC = 3
        iC = 4
        iOhm = 5
        iA = 6
        iV = 7

        For k = 1 To MaxVar
            Asl(iKG, k) = Amatrix(k).Kg
            Asl(iMr, k) = Amatrix(k).M
            Asl(iSEC, k) = Amatrix(k).Sec
            Asl(iC, k) = Amatrix(k).C
            Asl(iOhm, k) = Amatrix(k).Ohm
            Asl(iA, k) = Amatrix(k).A
            Asl(iV, k) = Amatrix(k).V
        Next

        Bsl(iKG) = Bmatrix.Kg
        Bsl(iMr) = Bmatrix.M
        Bsl(iSEC) = Bmatrix.Sec
        Bsl(iC) = Bmatrix.C
        Bsl(iOhm) = Bmatrix.Ohm
        Bsl(iA) = Bmatrix.A
        Bsl(iV) = Bmatrix.V

        ' iX is cleared first so that marks from an earlier run cannot survive; each unknown term
        ' is then marked 1.
        Array.Clear(iX, 0, iX.Length)
        For kvar = 1 To MaxExp
            If (Amatrix(kvar).IsChoosed = False) Then
                iX(kvar) = 1
            End If
        Next

        ' Each column whose iX is 0 is removed by moving the later columns of all seven rows one
        ' place left, from the last column back, so the unknowns' columns end up in term order.
        For k = MaxVar To 1 Step -1
            If (iX(k) = 0) Then
                For kExp = k To MaxVar
                    For ikVar = 1 To 7
                        Asl(ikVar, kExp) = Asl(ikVar, kExp + 1)
                    Next
                Next
            End If
        Next

        ' Rows of absent dimensions are removed exactly as in Calcul, leaving ReelMax rows in kg,
        ' M, Sec, C, Ohm, A, V order.
        ReelMax = iV

        If Not bExist.bKg Then
            For kVarB = iKG To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next
            iKG = 8
            iMr -= 1
            iSEC -= 1
            iC -= 1
            iOhm -= 1
            iA -= 1
            iV -= 1
            ReelMax -= 1
        End If


        If Not bExist.bM Then
            For kVarB = iMr To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next

            iMr = 8
            iSEC -= 1
            iC -= 1
            iOhm -= 1
            iA -= 1
            iV -= 1
            ReelMax -= 1
        End If

        If Not bExist.bS Then
            For kVarB = iSEC To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next

            ReelMax -= 1
            iSEC = 8
            iC -= 1
            iOhm -= 1
            iA -= 1
            iV -= 1
        End If

        If Not bExist.bC Then
            For kVarB = iC To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next
            ReelMax -= 1
            iC = 8
            iOhm -= 1
            iA -= 1
            iV -= 1
        End If

        If Not bExist.bOhm Then
            For kVarB = iOhm To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next
            ReelMax -= 1
            iOhm = 8
            iA -= 1
            iV -= 1
        End If

        If Not bExist.bA Then
            For kVarB = iA To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next
            ReelMax -= 1
            iA = 8
            iV -= 1
        End If

        If Not bExist.bV Then
            For kVarB = iV To MaxVar
                For iBvar = 1 To 7
                    Asl(kVarB, iBvar) = Asl(kVarB + 1, iBvar)
                Next
                Bsl(kVarB) = Bsl(kVarB + 1)
            Next
            iV = 8
            ReelMax -= 1
        End If
        ' Xissa solves the ReelMax system and reduces Asl and Bsl in place. Solution n goes to the
        ' n-th term marked in iX. Terms 1..4 with term 2 chosen give iX = 1, 0, 1, 1, so XRes(1),
        ' XRes(2) and XRes(3) go to terms 1, 3 and 4, matching the compacted column order.
        XResSl = Xissa(Asl, Bsl, ReelMax)
        XRes = XResSl
        Dim nUm As Short
        nUm = 0
        For iBvar = 1 To MaxVar
            If (iX(iBvar) = 1) Then
                nUm += 1
                eSMber(iBvar).Exp = XRes(nUm)
            End If
        Next

        ' Shows the check for the new exponents, rebuilds the expression text, and clears Label19.
        Verification()
        MakeExpression()
        Label19.Text = ""
    End Sub
    ''' <summary>
    ''' Entry point of solving from Button5. It refreshes Amatrix and Bmatrix, recounts ReelMax, and
    ''' then picks verify-only, Form2 or SuivreCalcul.
    ''' </summary>
    Sub Calcul1()
        Dim kvar, iVar As Short

        ' Copies every term's dimensions and clears IsChoosed, so no earlier choice carries over
        ' into this solve.
        For kvar = 1 To MaxExp
            iVar = eSMber(kvar).iVar
            Amatrix(kvar).Kg = Variables(iVar).Kg
            Amatrix(kvar).M = Variables(iVar).M
            Amatrix(kvar).Sec = Variables(iVar).Sec
            Amatrix(kvar).C = Variables(iVar).C
            Amatrix(kvar).Ohm = Variables(iVar).Ohm
            Amatrix(kvar).A = Variables(iVar).A
            Amatrix(kvar).V = Variables(iVar).V
            Amatrix(kvar).IsChoosed = False
        Next
        ' The first member's exponents become the right-hand side.
        Bmatrix.Kg = Variables(sFMbr.iVar).Kg
        Bmatrix.M = Variables(sFMbr.iVar).M
        Bmatrix.Sec = Variables(sFMbr.iVar).Sec
        Bmatrix.C = Variables(sFMbr.iVar).C
        Bmatrix.Ohm = Variables(sFMbr.iVar).Ohm
        Bmatrix.A = Variables(sFMbr.iVar).A
        Bmatrix.V = Variables(sFMbr.iVar).V

        ' ReelMax is counted again here from bExist, so it matches the terms added since the last
        ' solve.
        ReelMax = 0
        If (bExist.bKg = True) Then
            ReelMax += 1
        End If
        If (bExist.bM = True) Then
            ReelMax += 1
        End If
        If (bExist.bS = True) Then
            ReelMax += 1
        End If
        If (bExist.bC = True) Then
            ReelMax += 1
        End If
        If (bExist.bOhm = True) Then
            ReelMax += 1
        End If
        If (bExist.bA = True) Then
            ReelMax += 1
        End If
        If (bExist.bV = True) Then
            ReelMax += 1
        End If
        ' When there are fewer terms than the first member's non-zero dimensions, nothing is
        ' solved and only Verification runs, e.g. a force (Nunit 3) with two terms.
        If (Nunit > MaxExp) Then
            MsgBox("Nombre d'équations[" + MaxExp.ToString + "] moins important que le numbre d'inconnues[" + Nunit.ToString + "] on ne fera qu'une verification")
            Verification()
        Else
            ' With more terms than used dimensions, Form2 lists every term and the message states
            ' Manque; 4 terms over 3 dimensions asks for 1. Otherwise SuivreCalcul continues, and
            ' it solves only when the counts are equal.
            If (MaxExp > ReelMax) Then
                Matrice.n = ReelMax
                Matrice.m = MaxExp
                Matrice.Manque = MaxExp - ReelMax
                Dim mVar As Short
                For mVar = 1 To MaxExp
                    iVar = eSMber(mVar).iVar
                    Form2.ListBox1.Items.Add(Variables(iVar).SmalleName & " : " & Variables(iVar).Name)
                Next
                Form2.Label1.Text = "عدد المتحولات أقل من عدد المعادلات ينبغي عليك إذن تعريف العدد الفائض من المتحولات( " + Str(Matrice.Manque) + ")باختيار المتحوّل وإعطاؤه قيمة للأس اضغط بعدها على زر –تابع الحساب : تنبيه : ستظهر لك هذه النافذة بعدد المتحولات الزائدة "
                Form2.Show()

            Else
                SuivreCalcul()

            End If
        End If

    End Sub
    ''' <summary>
    ''' Appends user variables read from USERVARS.INI; it is called once at load, between ListVars
    ''' and FillVar.
    ''' </summary>
    Sub AJOUTVARFILE()
        ' Any error, including a missing file, jumps to Err, which closes the file. Entries read
        ' before the error stay in the table.
        On Error GoTo Err
        Dim i As Short
        Dim sl As String

        ' USERVARS.INI is looked up in the executable's folder, through the path FindJusqDSlash
        ' returns.
        sl = FindJusqDSlash(Application.ExecutablePath) & "\USERVARS.INI"
        FileOpen(60, sl, OpenMode.Input)
        ' Records are numbered from MaxVar + 1, after the built-in entries.
        i = MaxVar

        While (Not EOF(60))
            i += 1
            Variables(i).No = i
            ' Fields are read in this order: name, short name, then the Kg, M, Sec, C, Ohm, A and
            ' V exponents, each read by Input as a delimited value. Index 200 is the last slot of
            ' Variables; a further record raises an error that the jump to Err handles.
            Input(60, Variables(i).Name)
            Input(60, Variables(i).SmalleName)
            Input(60, Variables(i).Kg)
            Input(60, Variables(i).M)
            Input(60, Variables(i).Sec)
            Input(60, Variables(i).C)
            Input(60, Variables(i).Ohm)
            Input(60, Variables(i).A)
            Input(60, Variables(i).V)

            ' The unit text lists the non-zero exponents.
            sl = "["
            ' The pieces are joined without separators: Kg 1, M 1 and Sec -2 give
            ' "[KG^1M^1Sec^-2]".
            If Not (Variables(i).Kg = 0) Then
                sl = sl & "KG^" & Variables(i).Kg.ToString
            End If
            If Not (Variables(i).M = 0) Then
                sl = sl & "M^" & Variables(i).M.ToString
            End If
            If Not (Variables(i).Sec = 0) Then
                sl = sl & "Sec^" & Variables(i).Sec.ToString
            End If
            If Not (Variables(i).C = 0) Then
                sl = sl & "C°^" & Variables(i).C.ToString
            End If
            If Not (Variables(i).Ohm = 0) Then
                sl = sl & "Ohm^" & Variables(i).Ohm.ToString
            End If
            If Not (Variables(i).A = 0) Then
                sl = sl & "A^" & Variables(i).A.ToString
            End If
            If Not (Variables(i).V = 0) Then
                sl = sl & "Vlt^" & Variables(i).V.ToString
            End If
            ' MaxVar moves to i only when some exponent is not zero. A last record whose exponents
            ' are all zero is not listed, while such a record followed by a listed one is.
            If Not (sl = "[") Then
                sl = sl & "]"
                Variables(i).Unity = sl
                MaxVar = i
            End If
        End While
Err:
        ' FileClose is reached both at the end of the file and after an error.
        FileClose(60)

    End Sub
    ''' <summary>
    ''' Drops characters from the end until the last one is "\" or "/" and keeps it, so
    ''' "C:\app\prog.exe" gives "C:\app\" and "/app/prog.exe" gives "/app/". Mid(s, Length, Length) is
    ''' the last character, and at most 500 characters are removed.
    ''' </summary>
    Function FindJusqDSlash(ByVal sNomDePath As String) As String
        Dim sAColler As String
        Dim iMAx As Long
        sAColler = sNomDePath
        For iMAx = 1 To 500
            If Not Mid(sAColler, sAColler.Length, sAColler.Length) = "\" And Not Mid(sAColler, sAColler.Length, sAColler.Length) = "/" And Not Mid(sAColler, sAColler.Length, sAColler.Length) = "" Then
                sAColler = Mid(sAColler, 1, sAColler.Length - 1)
            Else
                GoTo Arret
            End If


        Next

Arret:
        FindJusqDSlash = sAColler
    End Function

    ''' <summary>
    ''' Same record format read from RUNTIME.TMP. As in AJOUTVARFILE, an error jumps to Err, which
    ''' closes the file and keeps what was read so far.
    ''' </summary>
    Sub AJOUTVARFILERT()
        On Error GoTo Err
        Dim i As Short
        Dim sl As String

        ' RUNTIME.TMP is read from the executable's folder as file number 80.
        sl = FindJusqDSlash(Application.ExecutablePath) & "\RUNTIME.TMP"
        FileOpen(80, sl, OpenMode.Input)
        ' Appends after the current MaxVar, so these entries follow any entries loaded earlier.
        i = MaxVar

        While (Not EOF(80))
            i += 1
            Variables(i).No = i
            Input(80, Variables(i).Name)
            Input(80, Variables(i).SmalleName)
            Input(80, Variables(i).Kg)
            Input(80, Variables(i).M)
            Input(80, Variables(i).Sec)
            Input(80, Variables(i).C)
            Input(80, Variables(i).Ohm)
            Input(80, Variables(i).A)
            Input(80, Variables(i).V)

            sl = "["
            If Not (Variables(i).Kg = 0) Then
                sl = sl & "KG^" & Variables(i).Kg.ToString
            End If
            If Not (Variables(i).M = 0) Then
                sl = sl & "M^" & Variables(i).M.ToString
            End If
            If Not (Variables(i).Sec = 0) Then
                sl = sl & "Sec^" & Variables(i).Sec.ToString
            End If
            If Not (Variables(i).C = 0) Then
                sl = sl & "C°^" & Variables(i).C.ToString
            End If
            If Not (Variables(i).Ohm = 0) Then
                sl = sl & "Ohm^" & Variables(i).Ohm.ToString
            End If
            If Not (Variables(i).A = 0) Then
                sl = sl & "A^" & Variables(i).A.ToString
            End If
            If Not (Variables(i).V = 0) Then
                sl = sl & "Vlt^" & Variables(i).V.ToString
            End If
            If Not (sl = "[") Then
                sl = sl & "]"
                Variables(i).Unity = sl
                ' Only Variables and MaxVar change here. FillVarRT is the method that adds the
                ' entry at MaxVar to the combo boxes.
                MaxVar = i
            End If
        End While
Err:
        FileClose(80)

    End Sub
    ''' <summary>
    ''' Exponent sums for each dimension, stored as Singles, used by Verification for both members.
    ''' Solved exponents can make them fractional.
    ''' </summary>
    Public Structure Somm
        Dim Kg As Single
        Dim M As Single
        Dim Sec As Single
        Dim C As Single
        Dim Ohm As Single
        Dim A As Single
        Dim V As Single
    End Structure

    ''' <summary>
    ''' The dimension exponents of one term, or of the first member, as Doubles. IsChoosed marks a
    ''' term that is not treated as an unknown when the system is built.
    ''' </summary>
    Public Structure MatrixA
        Dim IsChoosed As Boolean
        Dim Kg As Double
        Dim M As Double
        Dim Sec As Double
        Dim C As Double
        Dim Ohm As Double
        Dim A As Double
        Dim V As Double

    End Structure
    ''' <summary>
    ''' n is the number of equations (ReelMax), m the number of terms (MaxExp), and Manque their
    ''' difference.
    ''' </summary>
    Public Structure Matrix
        Dim n As Integer
        Dim m As Integer
        Dim Manque As Integer
        Dim Value As Double
    End Structure

    ''' <summary>
    ''' One flag per dimension, True when at least one current term has a non-zero exponent in it.
    ''' </summary>
    Public Structure bExst
        Dim bKg As Boolean
        Dim bM As Boolean
        Dim bS As Boolean
        Dim bC As Boolean
        Dim bOhm As Boolean
        Dim bA As Boolean
        Dim bV As Boolean
    End Structure
    ''' <summary>
    ''' A formula term: sMember is its display text, iVar its index into Variables, and Exp its
    ''' exponent. iX and iDe3 hold its unknown number from PreCalcul or SuivreCalcul, and Button2
    ''' sets iMember to MaxVar.
    ''' </summary>
    Public Structure Expressionn
        Dim sMember As String
        Dim iMember, MType As Byte
        Dim iVar As Byte
        Dim Exp As Double
        Dim IsChoosed As Boolean
        Dim iX, iDe3, iAnc, jAnc As Byte
    End Structure
    ''' <summary>
    ''' A table entry: No, the seven Short exponents, display names, unit text, and nBrUnit, which
    ''' holds the exponent sum as text from FillVar.
    ''' </summary>
    Public Structure Variabl
        Dim No, M, Kg, Sec, C As Short
        Dim Ohm, A, V As Short
        Dim Name, SmalleName, Unity, nBrUnit As String
    End Structure

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub
End Class
