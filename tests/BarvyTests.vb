Imports System.Drawing
Imports Barvy

' Barvy's forms as the program joins them, over the Service1 stand-in.
<Collection("Sluzba")>
Public Class BarvyTests
    Implements IDisposable

    ''' <summary>
    ''' The one Sluzba of the collection is shared by all its tests: the same host and folder, so
    ''' rows written to vysledky.mdb by earlier tests stay there.
    ''' </summary>
    Private ReadOnly sluzba As Sluzba

    Public Sub New(ByVal sluzba As Sluzba)
        Me.sluzba = sluzba
        ' Form1 keeps its state in Module1: each test starts from a fresh one.
        ReDim Module1.PoleBarev(60, 60), Module1.PoleBarev1(60, 60), Module1.PoradiBarev(70)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Each test's forms are disposed so that the next test's OpenForms.Single finds only its
        ' own. The list is copied first because disposing a form takes it out of OpenForms while
        ' it is being walked.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ' Form1 after its word stage: for each word, picks at the colours of codes 1, 7 and 6.
    Private Function PoSlovech() As Form1
        Dim f As New Form1
        f.Show()
        ' Each pass answers one word and moves Label3 to the next one. With škola, domov and
        ' kamarád before konec, there are three passes, and the click after the loop ends the
        ' stage.
        While f.Label3.Text <> "konec"
            f.Button28.PerformClick()
            f.Button35.PerformClick()
            f.Button32.PerformClick()
        End While
        f.Button28.PerformClick()
        Return f
    End Function

    ' Form1 with the eight colours ranked in palette order, so that code n has place n, and evaluated.
    Private Function Vyhodnoceny() As Form1
        Dim f As Form1 = PoSlovech()
        Dim barvy() As Button = {f.Button2, f.Button3, f.Button4, f.Button5, f.Button6, f.Button9, f.Button10, f.Button13}
        Dim sloty() As Button = {f.Button14, f.Button15, f.Button16, f.Button17, f.Button18, f.Button19, f.Button20, f.Button21}
        ' Colour button i goes into slot i, so every word gets the same ranking.
        For i As Integer = 0 To 7
            barvy(i).PerformClick()
            sloty(i).PerformClick()
        Next
        f.Button1.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub TheRightPasswordOpensTheTest()
        Dim heslo As New Form3
        ' Form3 must be shown for Button1 to open Form1 at its first word and hide itself.
        heslo.Show()
        heslo.TextBox1.Text = "povolani987"
        heslo.Button1.PerformClick()
        Assert.Equal("škola", Application.OpenForms.OfType(Of Form1).Single().Label3.Text)
        Assert.False(heslo.Visible)
    End Sub

    <Fact>
    Public Sub TheWordStageShowsEachWordAndEndsAtKonec()
        Dim f As New Form1
        f.Show()
        Assert.Equal("škola", f.Label3.Text)
        f.Button28.PerformClick()
        Assert.False(f.Button28.Visible)
        f.Button35.PerformClick()
        f.Button32.PerformClick()
        Assert.Equal("domov", f.Label3.Text)
        Assert.True({f.Button28, f.Button31, f.Button32, f.Button33, f.Button34, f.Button35, f.Button36, f.Button37}.All(Function(b) b.Visible))
        f.Dispose()
        f = PoSlovech()
        Assert.Equal(New Size(576, 560), f.Size)
        Assert.True(f.Button13.Visible AndAlso f.Button21.Visible)
    End Sub

    <Fact>
    Public Sub RankingRefusesAColourAlreadyRankedInAnySlot()
        Dim f As Form1 = PoSlovech()
        f.Button3.PerformClick()
        f.Button15.PerformClick()
        Assert.Equal(f.Button3.BackColor, f.Button15.BackColor)
        ' The queued OK answers the box that the refused ranking opens. Assert.Empty then shows
        ' that the box appeared, and the slot keeps its default colour.
        Dim odpovedi As Queue(Of String) = Odpovidej(Nothing, "OK")
        f.Button14.PerformClick()
        Assert.Empty(odpovedi)
        Assert.Equal(SystemColors.ActiveCaptionText, f.Button14.BackColor)
        f.Button2.PerformClick()
        f.Button14.PerformClick()
        Assert.Equal(Color.Red, f.Button14.BackColor)
        f.Button13.PerformClick()
        f.Button21.PerformClick()
        ' Filling Button21 is enough to bring up evaluation, print and save, though Button16 to
        ' Button20 are still empty.
        Assert.True(f.Button1.Visible AndAlso f.Button27.Visible AndAlso f.Button30.Visible)
    End Sub

    <Fact>
    Public Sub EvaluationListsEachWordWithItsResult()
        Dim f As Form1 = Vyhodnoceny()
        For Each i As Integer In {0, 1, 2}
            ' DataGrid1.Item takes the row first, so row i holds word i in column 0 and its result
            ' in column 1. All three results match because the rankings match.
            Assert.Equal({"škola", "domov", "kamarád"}(i), f.DataGrid1.Item(i, 0))
            Assert.Equal("-+  14", f.DataGrid1.Item(i, 1))
        Next
    End Sub

    <Fact>
    Public Sub PrintWritesTheNameAndOneLinePerWord()
        Dim f As Form1 = Vyhodnoceny()
        ' The typed name becomes the report's first line; the other three lines are the three
        ' words.
        Odpovidej("Eva", "OK")
        f.Button27.PerformClick()
        Dim radky() As String = Application.OpenForms.OfType(Of Form2).Single().RichTextBox1.Lines
        Assert.Equal(4, radky.Length)
        Assert.Equal("Jméno: Eva", radky(0))
        ' The report fills the gap between word and result with one or more dots.
        Assert.Matches("^škola \.+ -\+  14$", radky(1))
    End Sub

    <Fact>
    Public Sub SaveWritesTheReportAsRtf()
        Dim zprava As New Form2
        zprava.Show()
        zprava.RichTextBox1.AppendText("Jméno: Eva")
        Dim soubor As String = Path.Combine(sluzba.Slozka, "zprava.rtf")
        ' The save dialog gets the full path typed into its name field, then Save.
        Odpovidej(soubor, "Save")
        zprava.Button1.PerformClick()
        Assert.StartsWith("{\rtf", File.ReadAllText(soubor))
        Assert.Contains("Eva", File.ReadAllText(soubor))
    End Sub

    <Fact>
    Public Sub DatabaseWriteInsertsTheNameAndOneResultPerWord()
        Dim f As Form1 = Vyhodnoceny()
        ' The answers are the name with OK, a plain OK, then No. An empty queue shows that all
        ' three boxes opened.
        Dim odpovedi As Queue(Of String) = Odpovidej("Eva", "OK", Nothing, "No")
        f.Button30.PerformClick()
        Assert.Empty(odpovedi)
        ' Last is taken because earlier tests in the collection may have added rows.
        Dim radek As DataRow = Cti(Path.Combine(sluzba.Slozka, "vysledky.mdb"), "SELECT * FROM gymnáziumTest3vysledky;").Rows.Cast(Of DataRow).Last()
        ' The stored result has one space where the grid shows two.
        Assert.Equal({"Eva", "-+ 14", "-+ 14", "-+ 14"}, radek.ItemArray)
    End Sub

End Class
