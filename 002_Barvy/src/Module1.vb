Module Module1
    Public cesta, Tabulka, Trida, Povoleni As String
    Public a
    Public akce As Boolean
    Public Barva As Byte
    Public Pozadí
    Public Pocet_radku As Byte
    Public vTest, vVysledkyT As String
    Structure Adresa 'adresa souboru
        <VBFixedString(100)> Dim Adresar As String
        <VBFixedString(10)> Dim Povoleni As String
    End Structure
    Structure Por_Bar 'Typ kdo, na ktereé pozici, fg pozadi, akce na akci na pozici
        Dim k As Byte
        Dim k1 As Byte
        Dim k2 As String
        Dim k3 As String
        Dim k4 As String
    End Structure
    Public PoleBarev(60, 60) As Por_Bar
    Public PoleBarev1(60, 60) As Por_Bar
    Public PoradiBarev(70) As Por_Bar
End Module
