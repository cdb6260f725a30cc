' Stand-in for Form_Pusta of the maker's library JK_Bibliotekax_4, which is not to be had: the plain base form,
' with a status strip at the top (SS_Gorny), one at the bottom (SS_Dolny) and the options menu _Form_Opcje.
Public Class Form_Pusta
    Inherits Form

    Protected SS_Gorny As New StatusStrip With {.Dock = DockStyle.Top}
    Protected SS_Dolny As New StatusStrip With {.Dock = DockStyle.Bottom}
    Protected _Form_Opcje As New ContextMenuStrip

    Public Sub New()
        Controls.Add(SS_Gorny)
        Controls.Add(SS_Dolny)
    End Sub

End Class
