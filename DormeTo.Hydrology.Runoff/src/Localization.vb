' Testi nascosti (vedi README, "Hidden texts"): le ricerche restituiscono String.Empty.

Friend Module StringTable
    Friend Function Lookup(ByVal id As Integer) As String
        Return String.Empty
    End Function
End Module

Friend Module Testi
    Friend Function Leggi(ByVal id As Integer) As String
        Return String.Empty
    End Function
End Module

Friend Module Localization
    Friend Function Res(ByVal key As String) As String
        Return String.Empty
    End Function
End Module

' Risorse di DormeTo.Common che mancano (testi vuoti).
Namespace Global.DormeTo.Common.My.Resources

    Friend Module LibText
        Friend ReadOnly DatiStima As String = String.Empty
        Friend ReadOnly Descrizione As String = String.Empty
        Friend ReadOnly Durate As String = String.Empty
        Friend ReadOnly ElementiNelCampione As String = String.Empty
        Friend ReadOnly Gia As String = String.Empty
        Friend ReadOnly GumbelStimaSemplificataSlide1di5_b As String = String.Empty
        Friend ReadOnly GumbelStimaSemplificataSlide1di5_c As String = String.Empty
        Friend ReadOnly Gumbel_AziendaleSlide10di11_2 As String = String.Empty
        Friend ReadOnly Gumbel_AziendaleSlide10di11_6 As String = String.Empty
        Friend ReadOnly Gumbel_AziendaleSlide10di11_7 As String = String.Empty
        Friend ReadOnly Gumbel_CompositaSlide11di11_1 As String = String.Empty
        Friend ReadOnly MetodoUtilizzato As String = String.Empty
        Friend ReadOnly Statistical_method As String = String.Empty
        Friend ReadOnly StatisticheCampione As String = String.Empty
        Friend ReadOnly StimaGruppo4 As String = String.Empty
        Friend ReadOnly StimaGumbel As String = String.Empty
        Friend ReadOnly Vnon As String = String.Empty
        Friend ReadOnly Vnoni As String = String.Empty
        Friend ReadOnly a As String = String.Empty
        Friend ReadOnly ad_ As String = String.Empty
        Friend ReadOnly al As String = String.Empty
        Friend ReadOnly alfa As String = String.Empty
        Friend ReadOnly annuale_ As String = String.Empty
        Friend ReadOnly annuali As String = String.Empty
        Friend ReadOnly annuali_ As String = String.Empty
        Friend ReadOnly assegnato As String = String.Empty
        Friend ReadOnly attesa As String = String.Empty
        Friend ReadOnly attributi_statistici As String = String.Empty
        Friend ReadOnly b As String = String.Empty
        Friend ReadOnly bheli As String = String.Empty
        Friend ReadOnly caso As String = String.Empty
        Friend ReadOnly centrale As String = String.Empty
        Friend ReadOnly che As String = String.Empty
        Friend ReadOnly che_ As String = String.Empty
        Friend ReadOnly cioe_ As String = String.Empty
        Friend ReadOnly come_ As String = String.Empty
        Friend ReadOnly cosiddetta As String = String.Empty
        Friend ReadOnly dei As String = String.Empty
        Friend ReadOnly dei_ As String = String.Empty
        Friend ReadOnly del As String = String.Empty
        Friend ReadOnly del_ As String = String.Empty
        Friend ReadOnly della As String = String.Empty
        Friend ReadOnly della_ As String = String.Empty
        Friend ReadOnly di As String = String.Empty
        Friend ReadOnly dove_ As String = String.Empty
        Friend ReadOnly e As String = String.Empty
        Friend ReadOnly e_ As String = String.Empty
        Friend ReadOnly elementiValidi As String = String.Empty
        Friend ReadOnly epislon As String = String.Empty
        Friend ReadOnly espressioni_utilizzate As String = String.Empty
        Friend ReadOnly essere_ As String = String.Empty
        Friend ReadOnly fatta_ As String = String.Empty
        Friend ReadOnly frequenza_ As String = String.Empty
        Friend ReadOnly heli As String = String.Empty
        Friend ReadOnly i As String = String.Empty
        Friend ReadOnly il As String = String.Empty
        Friend ReadOnly il_ As String = String.Empty
        Friend ReadOnly interpretata_ As String = String.Empty
        Friend ReadOnly la_ As String = String.Empty
        Friend ReadOnly lattuale As String = String.Empty
        Friend ReadOnly massimi As String = String.Empty
        Friend ReadOnly massimi_ As String = String.Empty
        Friend ReadOnly massimo_ As String = String.Empty
        Friend ReadOnly mean_value As String = String.Empty
        Friend ReadOnly media_ As String = String.Empty
        Friend ReadOnly medio_ As String = String.Empty
        Friend ReadOnly naturalmente_ As String = String.Empty
        Friend ReadOnly ncoeff_ As String = String.Empty
        Friend ReadOnly nel As String = String.Empty
        Friend ReadOnly number_of_elements As String = String.Empty
        Friend ReadOnly numble As String = String.Empty
        Friend ReadOnly parametri_puntuali As String = String.Empty
        Friend ReadOnly parametri_regionali As String = String.Empty
        Friend ReadOnly parametri_regionali_metodo As String = String.Empty
        Friend ReadOnly parametro As String = String.Empty
        Friend ReadOnly parametro_ As String = String.Empty
        Friend ReadOnly parametro_statistico As String = String.Empty
        Friend ReadOnly pari As String = String.Empty
        Friend ReadOnly per As String = String.Empty
        Friend ReadOnly pertanto_ As String = String.Empty
        Friend ReadOnly piena As String = String.Empty
        Friend ReadOnly portata As String = String.Empty
        Friend ReadOnly probabilita_ As String = String.Empty
        Friend ReadOnly probabilita_pluviometrica__tempo As String = String.Empty
        Friend ReadOnly puo_ As String = String.Empty
        Friend ReadOnly qualunque As String = String.Empty
        Friend ReadOnly questa_ As String = String.Empty
        Friend ReadOnly quindi As String = String.Empty
        Friend ReadOnly rappresenta As String = String.Empty
        Friend ReadOnly rappresentativa As String = String.Empty
        Friend ReadOnly riferendosi_ As String = String.Empty
        Friend ReadOnly risultato As String = String.Empty
        Friend ReadOnly ritorno As String = String.Empty
        Friend ReadOnly si As String = String.Empty
        Friend ReadOnly specifico As String = String.Empty
        Friend ReadOnly standard_deviation As String = String.Empty
        Friend ReadOnly stima As String = String.Empty
        Friend ReadOnly stima_ As String = String.Empty
        Friend ReadOnly stima_portata As String = String.Empty
        Friend ReadOnly stringNonCalcolato As String = String.Empty
        Friend ReadOnly tempo_ As String = String.Empty
        Friend ReadOnly una As String = String.Empty
        Friend ReadOnly una_ As String = String.Empty
        Friend ReadOnly unito As String = String.Empty
        Friend ReadOnly uno As String = String.Empty
        Friend ReadOnly valore As String = String.Empty
        Friend ReadOnly valore_ As String = String.Empty
        Friend ReadOnly valore_centrale As String = String.Empty
        Friend ReadOnly valori As String = String.Empty
        Friend ReadOnly valori_ As String = String.Empty
        Friend ReadOnly x_tempo_ritorno As String = String.Empty
    End Module

    Friend Module UndoStrings
        Friend ReadOnly STR_CambiatoTipo As String = String.Empty
    End Module

    Friend Module Resources
        Friend ReadOnly Titolo As String = String.Empty
        Friend ReadOnly ChgDurata As String = String.Empty
        Friend ReadOnly Intervallo As String = String.Empty
        Friend ReadOnly ChgInt As String = String.Empty
        Friend ReadOnly Pluviogramma As String = String.Empty
    End Module

End Namespace
