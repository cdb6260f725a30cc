' Runs Form2 as the program opens it, against the rows that each test puts into CDN.Bazy (stubs/baza.sql).
Public Class Form2Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from these three rows;
    ''' deleting first clears rows left by an earlier run that stopped early.
    ''' </summary>
    Public Sub New()
        Wykonaj("DELETE FROM CDN.Bazy")
        Wykonaj("INSERT INTO CDN.Bazy VALUES (@p0, @p1, 0), (@p2, @p3, 1), (@p4, @p5, 0)",
                "Zeta", "CDN_Zeta", "Nieaktywna", "CDN_Nieaktywna", "Alfa", "CDN_Alfa")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Wykonaj("DELETE FROM CDN.Bazy")
    End Sub

    Private Shared Sub Wykonaj(Sql As String, ParamArray Wartosci As String())
        Using Polaczenie As New MySqlConnection(ConfigurationManager.ConnectionStrings("JK_Konfiguracja").ConnectionString)
            Polaczenie.Open()
            Using Polecenie As New MySqlCommand(Sql, Polaczenie)
                ' Each value binds to @p plus its position, so the SQL must name its parameters
                ' @p0, @p1 and so on in the order the values are passed.
                For i = 0 To Wartosci.Length - 1
                    Polecenie.Parameters.AddWithValue("@p" & i, Wartosci(i))
                Next
                Polecenie.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Function Siatka(Forma As Form2) As DataGridView
        Forma.Show()
        Return CType(Forma.Controls("DGV"), DataGridView)
    End Function

    <Fact>
    Public Sub Lista_baz_pokazuje_aktywne_bazy_wedlug_nazwy()
        Using Forma As New Form2
            Dim DGV = Siatka(Forma)
            ' Zeta was inserted before Alfa, so this order shows sorting by name; the row marked 1
            ' must be left out.
            Assert.Equal({"Alfa", "Zeta"}, DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("DGV_Baz_Nazwa").Value)))
            Assert.Equal("CDN_Zeta", DGV.Rows(1).Cells("DGV_Baz_NazwaBazy").Value)
            Assert.Equal(0, DGV.SelectedRows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Zamknij_zamyka_okno()
        ' No Using here: the close button is expected to dispose the shown form itself, which
        ' IsDisposed checks.
        Dim Forma As New Form2
        Siatka(Forma)
        CType(Forma.Controls("Button_Zamknij"), Button).PerformClick()
        Assert.True(Forma.IsDisposed)
    End Sub

    <Theory>
    <InlineData(999, True)>
    <InlineData(2, False)>
    <InlineData(1, Nothing)>
    Public Sub Licencja_aktywna_wedlug_wersji_licencji(Wersja As Integer, Zaznaczenie As Object)
        ' The licence version is shared module state, so Finally restores 0 for the other tests.
        JK_Bibliotekax_4.Module_JK_Licencja._Licencja_WersjaNr = Wersja
        Try
            Using Forma As New Form2
                Assert.All(Siatka(Forma).Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal(Zaznaczenie, r.Cells("DGV_Check_Lic").Value))
            End Using
        Finally
            JK_Bibliotekax_4.Module_JK_Licencja._Licencja_WersjaNr = 0
        End Try
    End Sub

End Class
