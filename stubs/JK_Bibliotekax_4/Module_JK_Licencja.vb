' Stand-in for Module_JK_Licencja of the maker's library JK_Bibliotekax_4, the licence check, which stays in force:
' no licence key exists here, so the version stays 0 unless a test's own call sets it, and every database is refused.
Public Module Module_JK_Licencja

    Public _Licencja_WersjaNr As Integer

    ' True when the licence covers the database Baza; the stand-in always refuses.
    Public Function Sprawdz_Licencje_Bazy(Baza As String, Pokaz_Komunikat As Boolean) As Boolean
        Return False
    End Function

End Module
