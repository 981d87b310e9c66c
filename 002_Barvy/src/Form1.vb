' Runs a two-phase colour test on a list of words loaded through a web service. In the first phase
' Label3 shows one word at a time and the user picks three of eight colour buttons held in Knof.
' Each pick is stored in PoleBarev, and after the third pick the buttons change places and the
' next word appears. Once the label reads konec, the form is enlarged, and in the second phase the
' user places eight palette colours into eight ranked slots, recorded in PoradiBarev. Doplneni
' then scores each word from the ranks of its three colours, and the results can be printed to
' Form2 or inserted into a results table.
Option Explicit On

Imports System.Math
Imports System.Web
Imports System.Xml.XPath
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Filled by the web service call in Form1_Load; column 0 of its first table supplies the
    ''' words.
    ''' </summary>
    Dim dsSlova As New DataSet()
    ''' <summary>
    ''' Byte copy of Pocet_radku, used as the word count when Doplneni builds the result grid.
    ''' </summary>
    Dim pocetr As Byte
    ''' <summary>
    ''' The eight answer buttons of the first phase. It is a 1-based VB Collection, so Objev indexes
    ''' it from 1.
    ''' </summary>
    Dim Knof As New Microsoft.VisualBasic.Collection
    Dim slova As New Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' Index of the word currently shown in Label3; it advances after every third pick.
    ''' </summary>
    Dim ot As Byte
    ''' <summary>
    ''' Number of colours already picked for the current word, from 0 to 2. It is the first
    ''' subscript into PoleBarev when a pick is stored.
    ''' </summary>
    Dim ot1 As Byte

    ''' <summary>
    ''' otevreni hides Button1 and Button21 shows it again, so the grid is normally built after the
    ''' last ranking slot has been clicked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DataGrid1.Visible = True
        Doplneni()

    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This order only fixes the 1-based indices Objev uses. The colour code each button stores
        ' is set in its own click handler.
        Knof.Add(Button28)
        Knof.Add(Button37)
        Knof.Add(Button35)
        Knof.Add(Button33)
        Knof.Add(Button34)
        Knof.Add(Button31)
        Knof.Add(Button32)
        Knof.Add(Button36)
        Dim i, mp As Byte
        ot = 0
        ot1 = 0
        ' The form starts at height 368, and the answer buttons enlarge it to 576 by 560 when the
        ' first phase ends.
        Me.Height = 368
        ' změnit tyto řádky podle vašich potřeb
        cesta = "D:\soubory_barvy\"
        Trida = "5C"
        Tabulka = "gymnáziumTest3vysledky"
        Povoleni = "ano"
        ' Like with no wildcard acts as a plain comparison, so only a value that trims to ne
        ' closes the program, and End stops it at once.
        If Povoleni.TrimEnd Like "ne" Then
            MsgBox("Systém je uzavřn")
            End
        End If
        vTest = "Test3"

        ' spojení s databází per. Access
        Dim sluzba As cz.quavitec.ped.boss.Service1 = _
            New cz.quavitec.ped.boss.Service1()
        Dim strSQL As String = "SELECT * FROM " + vTest + ";"
        ' Rows are read from dsSlova.Tables(0) right after this call, so it must leave at least one
        ' table in dsSlova.
        sluzba.spojení(cesta + "Barvy.mdb", strSQL, dsSlova)
        i = 1
        ' The first column of each row becomes the word text k3 at PoleBarev(row, 0). The word
        ' index is the first subscript here, while the colour picks use it as the second.
        mp = dsSlova.Tables(0).Rows.Count()
        While i <= mp
            PoleBarev(i - 1, 0).k3 = CType(dsSlova.Tables(0).Rows(i - 1).Item(0), String)
            i = i + 1
        End While
        ' Pocet_radku is one less than the row count, so scoring, printing and saving cover every
        ' row except the last.
        Pocet_radku = dsSlova.Tables(0).Rows.Count() - 1
        pocetr = Pocet_radku
        ' ot is 0 here, so the first word appears in Label3.
        Zapis()
    End Sub

    ''' <summary>
    ''' Each palette button stores its colour in a and a code from 1 to 8 in Barva, which the next
    ''' ranking slot click places. Stetec draws the brush marker in that colour.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        a = Button2.BackColor
        Barva = 1
        Stetec(Button2.BackColor)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        a = Button3.BackColor
        Barva = 2
        Stetec(Button3.BackColor)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        a = Button4.BackColor
        Barva = 3
        Stetec(Button4.BackColor)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        a = Button5.BackColor
        Barva = 4
        Stetec(Button5.BackColor)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        a = Button6.BackColor
        Barva = 5
        Stetec(Button6.BackColor)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        a = Button9.BackColor
        Barva = 6
        Stetec(Button9.BackColor)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        a = Button10.BackColor
        Barva = 7
        Stetec(Button10.BackColor)
    End Sub


    ''' <summary>
    ''' Unlike the other palette buttons, this one takes a from Button26's colour, while the marker
    ''' is drawn in Button13's own colour.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        a = Button26.BackColor
        Barva = 8
        Stetec(Button13.BackColor)
    End Sub

    ''' <summary>
    ''' Each ranking slot records the current Barva with a fixed rank (1 to 8 for Button14 to
    ''' Button21) and a sign, + for the first four and - for the last four, unless Test finds that
    ''' colour already placed. Barva stays set after a placement, so clicking a second slot without
    ''' picking a new colour is reported as a repeat.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Test(Me.Button14)
        If akce = False Then
            Button14.BackColor = CType(a, System.Drawing.Color)
            PoradiBarev(0).k = Barva
            PoradiBarev(0).k1 = 1
            PoradiBarev(0).k2 = "+"
        End If
        Stetec1()

    End Sub

    ''' <summary>
    ''' This slot does not call Stetec1, so the brush marker stays after a placement here.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Test(Me.Button15)
        If akce = False Then
            Button15.BackColor = CType(a, System.Drawing.Color)
            PoradiBarev(1).k = Barva
            PoradiBarev(1).k1 = 2
            PoradiBarev(1).k2 = "+"
        End If
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Test(Me.Button16)
        If akce = False Then
            Button16.BackColor = CType(a, System.Drawing.Color)
            PoradiBarev(2).k = Barva
            PoradiBarev(2).k1 = 3
            PoradiBarev(2).k2 = "+"
        End If
        Stetec1()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Test(Me.Button17)
        If akce = False Then
            Button17.BackColor = CType(a, System.Drawing.Color)
            PoradiBarev(3).k = Barva
            PoradiBarev(3).k1 = 4
            PoradiBarev(3).k2 = "+"
        End If
        Stetec1()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Test(Me.Button18)
        If akce = False Then
            Button18.BackColor = CType(a, System.Drawing.Color)
            PoradiBarev(4).k = Barva
            PoradiBarev(4).k1 = 5
            PoradiBarev(4).k2 = "-"
        End If
        Stetec1()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Test(Me.Button19)
        If akce = False Then
            Button19.BackColor = CType(a, System.Drawing.Color)
            PoradiBarev(5).k = Barva
            PoradiBarev(5).k1 = 6
            PoradiBarev(5).k2 = "-"
        End If
        Stetec1()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Test(Me.Button20)
        If akce = False Then
            Button20.BackColor = CType(a, System.Drawing.Color)
            PoradiBarev(6).k = Barva
            PoradiBarev(6).k1 = 7
            PoradiBarev(6).k2 = "-"
        End If
        Stetec1()
    End Sub
    ''' <summary>
    ''' The last slot also shows the grid, save and print buttons that otevreni hid.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Button1.Visible = True
        Me.Button30.Visible = True
        Me.Button27.Visible = True
        Test(Me.Button21)
        If akce = False Then
            Button21.BackColor = CType(a, System.Drawing.Color)
            PoradiBarev(7).k = Barva
            PoradiBarev(7).k1 = 8
            PoradiBarev(7).k2 = "-"
        End If
        Stetec1()
    End Sub
    ''' <summary>
    ''' Builds a two-column table of words and results and binds it to DataGrid1. It also stores
    ''' each result in the k4 fields that Button30 saves.
    ''' </summary>
    Private Sub Doplneni()
        Dim dtMujDatasource As New DataTable
        dtMujDatasource.Columns.Add("Slovo")
        dtMujDatasource.Columns.Add("Výsledek")
        Dim row1 As DataRow
        Dim n, i, k As Byte
        ' The first pass lists each word with a blank result, so the second pass can write into
        ' Rows(n).
        For n = 0 To pocetr - 1
            row1 = dtMujDatasource.NewRow
            dtMujDatasource.Rows.Add(row1)
            dtMujDatasource.Rows(n)(0) = PoleBarev(n, 0).k3
            dtMujDatasource.Rows(n)(1) = " "
        Next
        Dim ss As String = ""
        Dim ss1 As String = ""
        Dim pocet As Byte = 0
        For n = 0 To pocetr - 1
            ss = ""
            ss1 = ""
            pocet = 0
            For i = 0 To 2
                k = 0

                ' Scans all eight slots for the colour code of pick i. If no slot holds that code,
                ' k1 and k2 keep whatever they held before.
                While k <= 7
                    If PoleBarev(i, n).k = PoradiBarev(k).k Then
                        PoleBarev(i, n).k1 = PoradiBarev(k).k1
                        PoleBarev(i, n).k2 = PoradiBarev(k).k2
                    End If
                    k = k + 1
                End While
                ss = ss & PoleBarev(i, n).k2
                pocet = pocet + PoleBarev(i, n).k1
            Next
            ' Example: picks ranked 1, 3 and 6 give the signs +, + and -, so ss is ++- and ss1
            ' becomes +-, while pocet is 10. The cell then reads "+-  10", because Str puts a
            ' leading space before a positive number.
            Call Vyhodnoceni(ss, ss1)
            dtMujDatasource.Rows(n)(1) = ss1 + " " + Str(pocet)
            ' The k4 in PoleBarev keeps a tab before the sum. The k4 in PoleBarev1, which Button30
            ' saves, has only Str's leading space.
            PoleBarev(n, 0).k4 = ss1 + vbTab + Str(pocet)
            PoleBarev1(n, 0).k4 = ss1 + Str(pocet)
        Next
        DataGrid1.DataSource = dtMujDatasource
    End Sub
    ''' <summary>
    ''' Sets akce to True and clears the brush marker when Barva already sits in any of the eight
    ''' slots. Callers place the colour only when akce stays False.
    ''' </summary>
    Private Sub Test(ByRef Test1 As System.Windows.Forms.Button)
        If Test1 Is Button13 Then
            a = Button26.BackColor
        End If
        akce = False
        Dim i As Integer = 0
        While i <= 7
            If Barva = PoradiBarev(i).k Then
                MsgBox("Nemůžes v pořadí použít stejnou barvu")
                i = 0
                akce = True
                Stetec1()
                Exit While
            End If
            i += 1
        End While
    End Sub

    ''' <summary>
    ''' Maps the three signs to a category by counting the plus signs: three give +, two give +-,
    ''' one gives -+ and none gives -. Any other string, such as a shorter one when a pick's sign
    ''' was never set, is returned with CH! appended.
    ''' </summary>
    Private Sub Vyhodnoceni(ByVal k As String, ByRef k1 As String)
        Select Case k
            Case "+++"
                k1 = "+"
            Case "++-", "-++", "+-+"
                k1 = "+-"
            Case "+--", "--+", "-+-"
                k1 = "-+"
            Case "---"
                k1 = "-"
            Case Else
                k1 = k + "CH!"
        End Select
    End Sub

    Private Sub Button26_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click

    End Sub

    ''' <summary>
    ''' Writes the name and one line per word to a new Form2. The results are read from column 1 of
    ''' DataGrid1, so Doplneni must have filled the grid first.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Dim frm As New Form2()
        Dim i As Byte
        Dim p, m As Byte
        Dim s2 As String = " "
        frm.Show()
        frm.RichTextBox1.AppendText("Jméno: " + (InputBox("Napiš jméno!")))
        For i = 0 To Pocet_radku - 1
            ' Adds 50 - Len(word) + 1 dots between two spaces, so every line is 53 characters up
            ' to the result. For example, a 5-letter word gets 46 dots.
            p = 50 - Len(PoleBarev(i, 0).k3)
            s2 = " "
            For m = 0 To p

                s2 = s2 + "."
            Next
            s2 = s2 + " "
            ' p is reused here only for the debug trace of that length.
            p = Len(PoleBarev(i, 0).k3 + s2)
            System.Diagnostics.Debug.Write(p.ToString + " ")
            frm.RichTextBox1.AppendText(vbCrLf + PoleBarev(i, 0).k3 + s2 + Trim(CType(DataGrid1.Item(i, 1), String)))
        Next
    End Sub

    Private Sub Button29_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds one INSERT with the entered name followed by one quoted value per word, taken from k4
    ''' in PoleBarev1. It then sends the statement through the web service to vysledky.mdb in cesta.
    ''' </summary>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        Dim b As Integer
        Dim sluzba As cz.quavitec.ped.boss.Service1 = New cz.quavitec.ped.boss.Service1()
        Dim j As Integer
        Dim s1 As String = (InputBox("Napiš své jméno"))
        Dim s(4) As String
        s(0) = "INSERT INTO "
        s(1) = Tabulka
        s(2) = " values ('"
        ' Doubling single quotes keeps a name that contains an apostrophe inside its SQL string
        ' literal.
        s(3) = s1.Replace("'", "''")
        s(4) = "',"
        s1 = String.Concat(s)
        For b = 0 To Pocet_radku - 1
            s1 = s1 & "'" & Trim(PoleBarev1(b, 0).k4) & "',"
        Next
        ' Drops the trailing comma left by the loop. With two words the text ends as ...,'+-
        ' 10','- 15');
        s1 = s1.Substring(0, s1.Length - 1) & ");"
        System.Diagnostics.Debug.Write(s1)
        sluzba.VlozRadek1(cesta + "vysledky.mdb", s1)
        j = MsgBox("Řadek byl vložen přejete si program ukončit", MsgBoxStyle.YesNo)
        ' End stops the program at once.
        If j = MsgBoxResult.Yes Then
            End
        End If
    End Sub


    ''' <summary>
    ''' Each answer button stores its own colour code, here 2, as pick ot1 of word ot, and hides
    ''' itself so it cannot be picked twice for one word. On the third pick Otoc moves the buttons,
    ''' the counters move to the next word, Zapis shows it and Objev makes all eight visible again.
    ''' When Label3 reads konec, a click instead enlarges the form and shows every control through
    ''' otevreni.
    ''' </summary>
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        If Trim(Label3.Text) = "konec" Then
            Me.Width = 576
            Me.Height = 560
            Call otevreni()
            Exit Sub

        End If
        If ot1 < 3 Then
            PoleBarev(ot1, ot).k = 2
            Button37.Visible = False
            ot1 = ot1 + 1
            If ot1 = 3 Then
                Call Otoc()
                ot1 = 0
                ot = ot + 1
                Call Zapis()
                Call Objev()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button37_Click, storing colour code 1.
    ''' </summary>
    Private Sub Button28_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        If Trim(Label3.Text) = "konec" Then
            Me.Width = 576
            Me.Height = 560
            Call otevreni()
            Exit Sub

        End If
        If ot1 < 3 Then
            PoleBarev(ot1, ot).k = 1
            Button28.Visible = False
            ot1 = ot1 + 1
            If ot1 = 3 Then
                Call Otoc()
                ot1 = 0
                ot = ot + 1
                Call Zapis()
                Call Objev()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button37_Click, storing colour code 6.
    ''' </summary>
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If Trim(Label3.Text) = "konec" Then
            Me.Width = 576
            Me.Height = 560
            Call otevreni()
            Exit Sub
        End If
        If ot1 < 3 Then
            PoleBarev(ot1, ot).k = 6
            Button32.Visible = False
            ot1 = ot1 + 1
            If ot1 = 3 Then
                Call Otoc()
                ot1 = 0
                ot = ot + 1
                Call Zapis()
                Call Objev()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button37_Click, storing colour code 4.
    ''' </summary>
    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        If Trim(Label3.Text) = "konec" Then
            Me.Width = 576
            Me.Height = 560
            Call otevreni()
            Exit Sub
        End If
        If ot1 < 3 Then
            PoleBarev(ot1, ot).k = 4
            Button36.Visible = False
            ot1 = ot1 + 1
            If ot1 = 3 Then
                Call Otoc()
                ot1 = 0
                ot = ot + 1
                Call Zapis()
                Call Objev()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button37_Click, storing colour code 8.
    ''' </summary>
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        If Trim(Label3.Text) = "konec" Then
            Me.Width = 576
            Me.Height = 560
            Call otevreni()
            Exit Sub
        End If
        If ot1 < 3 Then
            PoleBarev(ot1, ot).k = 8
            Button34.Visible = False
            ot1 = ot1 + 1
            If ot1 = 3 Then
                Call Otoc()
                ot1 = 0
                ot = ot + 1
                Call Zapis()
                Call Objev()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button37_Click, storing colour code 3.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        If Trim(Label3.Text) = "konec" Then
            Me.Width = 576
            Me.Height = 560
            Call otevreni()
            Exit Sub
        End If
        If ot1 < 3 Then
            PoleBarev(ot1, ot).k = 3
            Button31.Visible = False
            ot1 = ot1 + 1
            If ot1 = 3 Then
                Call Otoc()
                ot1 = 0
                ot = ot + 1
                Call Zapis()
                Call Objev()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button37_Click, storing colour code 5.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If Trim(Label3.Text) = "konec" Then
            Me.Width = 576
            Me.Height = 560
            Call otevreni()
            Exit Sub
        End If
        If ot1 < 3 Then
            PoleBarev(ot1, ot).k = 5
            Button33.Visible = False
            ot1 = ot1 + 1
            If ot1 = 3 Then
                Call Otoc()
                ot1 = 0
                ot = ot + 1
                Call Zapis()
                Call Objev()
            End If
        End If
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        ' Here the konec check ignores case, while the other answer buttons compare it exactly.
        If Trim(Label3.Text).ToLower = "konec" Then
            Me.Width = 576
            Me.Height = 560
            Call otevreni()
            Exit Sub
        End If
        If ot1 < 3 Then
            PoleBarev(ot1, ot).k = 7
            Button35.Visible = False
            ot1 = ot1 + 1
            If ot1 = 3 Then
                Call Otoc()
                ot1 = 0
                ot = ot + 1
                Call Zapis()
                Call Objev()
            End If
        End If
    End Sub

    ''' <summary>
    ''' For Each serves only as a counter. The 1-based b1 indexes Knof, and Visible is set through
    ''' late binding on the stored Object.
    ''' </summary>
    Private Sub Objev()
        Dim ob1 As Object
        Dim b1 As Byte = 1
        For Each ob1 In Knof
            Knof.Item(b1).Visible = True
            b1 = b1 + 1
        Next

    End Sub
    ''' <summary>
    ''' Erases any earlier marker and then draws 20 nested ellipses at 520, 352 in the chosen
    ''' colour, each v/2 wide and v high. Drawing goes straight onto the form outside a Paint
    ''' handler, so a repaint of the form can also remove the marker.
    ''' </summary>
    Private Sub Stetec(ByVal barvaZnacky As System.Drawing.Color)
        Stetec1()
        Dim x As Integer = 520
        Dim x1 As Integer = 352
        Button29.Top = x1 + 20
        Button29.Left = x + 2
        Dim pero As New System.Drawing.Pen(barvaZnacky, 2)
        Dim g As System.Drawing.Graphics = Me.CreateGraphics
        Dim v As Single = 1
        While v <= 20

            g.DrawEllipse(pero, x, x1, v / 2, v)
            v = v + 1

        End While
        pero.Dispose()
        g.Dispose()
        Button29.Visible = True
    End Sub
    ''' <summary>
    ''' Erases the marker by redrawing the same ellipses that Stetec draws, in the form's BackColor,
    ''' and then hides Button29.
    ''' </summary>
    Private Sub Stetec1()
        Dim x As Integer = 520
        Dim x1 As Integer = 352
        Dim pero As New System.Drawing.Pen(BackColor, 2)
        Dim g As System.Drawing.Graphics = Me.CreateGraphics
        Dim v As Single = 1
        While v <= 20

            g.DrawEllipse(pero, x, x1, v / 2, v)
            v = v + 1

        End While
        pero.Dispose()
        g.Dispose()
        Button29.Visible = False
    End Sub
    ''' <summary>
    ''' Any error while reading the entry for word ot is ignored, and Label3 then keeps its previous
    ''' text.
    ''' </summary>
    Private Sub Zapis()
        On Error Resume Next
        Label3.Text = PoleBarev(ot, 0).k3.ToString
    End Sub

    ''' <summary>
    ''' Moves each answer button one place along a cycle, so the colours change position for every
    ''' word. Button28's location is saved first because it is overwritten before Button32 takes it.
    ''' </summary>
    Private Sub Otoc()
        Dim p As System.Drawing.Point = Button28.Location
        Call Objev()
        Button35.Visible = False
        Button28.Location = Button35.Location
        Button37.Visible = False
        Button28.Visible = True
        Button35.Location = Button37.Location
        Button35.Visible = True
        Button33.Visible = False
        Button37.Location = Button33.Location
        Button37.Visible = True
        Button31.Visible = False
        Button33.Location = Button31.Location
        Button33.Visible = True
        Button34.Visible = False
        Button31.Location = Button34.Location
        Button31.Visible = True
        Button36.Visible = False
        Button34.Location = Button36.Location
        Button34.Visible = True
        Button32.Visible = False
        Button36.Location = Button32.Location
        Button36.Visible = True
        Button32.Location = p
        Button32.Visible = True
    End Sub

    ''' <summary>
    ''' Shows every control on the form by index, then hides the grid, save and print buttons until
    ''' Button21 shows them again.
    ''' </summary>
    Public Sub otevreni()
        Dim i As Integer
        Dim i1 As Object
        For Each i1 In Me.Controls
            Me.Controls(i).Visible = True
            i = i + 1
        Next
        Button1.Visible = False
        Button30.Visible = False
        Button27.Visible = False
    End Sub

End Class
