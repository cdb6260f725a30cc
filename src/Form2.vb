''' <summary>
''' Shows a grid of the active databases from CDN.Bazy, sorted by Baz_Nazwa, and marks a license
''' column on each row. A progress window stays open while the query runs and each row is checked,
''' and it is hidden afterwards. The _load flag is True until all rows are done.
''' </summary>
Public Class Form2
    Inherits JK_Bibliotekax_4.Form_Pusta
    ''' <summary>
    ''' Stays True from construction until the end of Form2_Load.
    ''' </summary>
    Dim _load As Boolean = True
    Dim JK_Progres As New JK_Bibliotekax_4.JK_Progress


    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SS_Dolny.Visible = False
        SS_Gorny.Visible = True


        ' The grid keeps only its designer columns. The loop reads the cells named
        ' DGV_Baz_NazwaBazy and DGV_Check_Lic, so those columns must exist.
        DGV.AutoGenerateColumns = False

        '##################################################################################################################################
        'Okno z procentami 
        JK_Bibliotekax_4.module_jk_progres.JK_Progres_Pokaz_Center_Form(Me, JK_Progres)

        ' Lets the progress window paint before the query blocks the UI thread.
        My.Application.DoEvents()
        '##################################################################################################################################

        DGV.DataSource = JK_Bibliotekax_4.Module_JK_Tabele.Tabela_Select("Baz_Nazwa, Baz_NazwaBazy", "CDN.Bazy", "(Baz_Nieaktywna = 0)", "Baz_Nazwa", True, 0)

        '##################################################################################################################################
        My.Application.DoEvents()



        ' The two version checks are exclusive. A value of 1 or less, or above 999, leaves
        ' DGV_Check_Lic unset.
        For Each r1 As DataGridViewRow In DGV.Rows

            '---------------------------SPRAWDZENIE LICENCJI-----------------------------------------------------------------
            If JK_Bibliotekax_4.Module_JK_Licencja._Licencja_WersjaNr > 1 And JK_Bibliotekax_4.Module_JK_Licencja._Licencja_WersjaNr < 999 Then
                '##################################################################################################################################
                My.Application.DoEvents()

                ' For example, with _Licencja_WersjaNr = 5, each row's database name is passed on
                ' for checking, and the result fills the row's checkbox.
                r1.Cells("DGV_Check_Lic").Value = JK_Bibliotekax_4.Module_JK_Licencja.Sprawdz_Licencje_Bazy(CStr(r1.Cells("DGV_Baz_NazwaBazy").Value), True)

                '##################################################################################################################################
                My.Application.DoEvents()
            End If


            'JK488
            '---------------------------SPRAWDZENIE LICENCJI-----------------------------------------------------------------
            If JK_Bibliotekax_4.Module_JK_Licencja._Licencja_WersjaNr = 999 Then
                '##################################################################################################################################
                My.Application.DoEvents()

                ' Version 999 marks every row licensed without a per-database check.
                r1.Cells("DGV_Check_Lic").Value = True

                '##################################################################################################################################
                My.Application.DoEvents()
            End If
            'JK488

        Next


        JK_Bibliotekax_4.module_jk_progres.JK_Progres_Ukryj(JK_Progres)


        ' Clears the selection so no row looks selected when the form opens.
        DGV.ClearSelection()

        _load = False

    End Sub


    Private Sub Button_Zamknij_Click(sender As Object, e As EventArgs) Handles Button_Zamknij.Click

        Me.Close()

    End Sub



End Class
