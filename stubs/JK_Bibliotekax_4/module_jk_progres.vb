' Stand-in for module_jk_progres of the maker's library JK_Bibliotekax_4: shows and hides a JK_Progress window.
Public Module module_jk_progres

    ' Shows the progress window centred over the form.
    Public Sub JK_Progres_Pokaz_Center_Form(Forma As Form, Progres As JK_Progress)
        Progres.Location = New Drawing.Point(Forma.Left + (Forma.Width - Progres.Width) \ 2, Forma.Top + (Forma.Height - Progres.Height) \ 2)
        Progres.Show()
    End Sub

    Public Sub JK_Progres_Ukryj(Progres As JK_Progress)
        Progres.Hide()
    End Sub

End Module
