' Stand-in for Module_JK_Tabele of the maker's library JK_Bibliotekax_4: reads a table of the configuration
' database, whose connection string JK_Konfiguracja is in the program's App.config.
Public Module Module_JK_Tabele

    ' Runs SELECT Kolumny FROM Tabela WHERE Warunek ORDER BY Sortowanie and returns its rows. Pokaz_Blad shows a
    ' failed query's error in a message box and returns an empty table; Timeout is in seconds, 0 without limit.
    Public Function Tabela_Select(Kolumny As String, Tabela As String, Warunek As String, Sortowanie As String, Pokaz_Blad As Boolean, Timeout As Integer) As DataTable
        Try
            Using Polaczenie As New MySqlConnection(ConfigurationManager.ConnectionStrings("JK_Konfiguracja").ConnectionString)
                Using Polecenie As New MySqlCommand("SELECT " & Kolumny & " FROM " & Tabela & " WHERE " & Warunek & " ORDER BY " & Sortowanie, Polaczenie)
                    Polecenie.CommandTimeout = Timeout
                    Polaczenie.Open()
                    Dim Wynik As New DataTable
                    Wynik.Load(Polecenie.ExecuteReader())
                    Return Wynik
                End Using
            End Using
        Catch ex As Exception When Pokaz_Blad
            MessageBox.Show(ex.Message, Tabela, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return New DataTable
        End Try
    End Function

End Module
