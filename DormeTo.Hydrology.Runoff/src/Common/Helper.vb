Imports DormeTo.HydrologicRisk.Tcev

Namespace Common

    ''' <summary>
    ''' Funzioni di uso comune: testi delle durate, formati numerici, immagini delle formule.
    ''' </summary>
    Public Module Helper

        ''' <summary>
        ''' Formula da disegnare con FormulaToImage.
        ''' </summary>
        Public Enum TipoFormula
            Gumbel
            Tcev
            CurvaCrescita
        End Enum

#Region " Testi della stazione "
        ' Testi dei messaggi di undo e di stato della stazione: non sono nel repository, restano vuoti.
        Friend ReadOnly TestoCodiceStazione As String = String.Empty
        Friend ReadOnly TestoBacino As String = String.Empty
        Friend ReadOnly TestoComune As String = String.Empty
        Friend ReadOnly TestoQuota As String = String.Empty
        Friend ReadOnly TestoLatitudine As String = String.Empty
        Friend ReadOnly TestoLongitudine As String = String.Empty
        Friend ReadOnly TestoSerie As String = String.Empty
        Friend ReadOnly TestoCheck As String = String.Empty
        Friend ReadOnly TestoErrore As String = String.Empty
#End Region

        ''' <summary>
        ''' Cifre decimali di a e dei tempi: le impostazioni del programma (My.Settings).
        ''' </summary>
        Public ReadOnly Property nbDecA As Integer
            Get
                Return My.Settings.nbDecA
            End Get
        End Property

        Public ReadOnly Property nbDecTempi As Integer
            Get
                Return My.Settings.nbDecTempi
            End Get
        End Property

        ''' <summary>
        ''' Testo di una durata espressa in minuti: 90 dà "90 min", 120 dà "2 h".
        ''' </summary>
        Public Function TestoDurata(ByVal minuti As Integer) As String
            If minuti > 0 AndAlso minuti Mod 60 = 0 Then Return (minuti \ 60).ToString() & " h"
            Return minuti.ToString() & " min"
        End Function

        ''' <summary>
        ''' Stringa di formato numerico con il numero di decimali indicato: 2 dà "F2".
        ''' </summary>
        Public Function StringaFormato(ByVal decimali As Integer) As String
            Return "F" & decimali.ToString()
        End Function

        ''' <summary>
        ''' Immagine della formula della distribuzione con i parametri correnti di calc.
        ''' </summary>
        Public Function FormulaToImage(ByVal calc As Tcev, ByVal tipo As TipoFormula) As Bitmap
            Dim img As New Bitmap(600, 40)
            Using g As Graphics = Graphics.FromImage(img)
                g.Clear(Color.White)
                Select Case tipo
                    Case TipoFormula.Gumbel
                        Formula.DrawGumbel(g, img.Size, calc)
                    Case TipoFormula.Tcev
                        Formula.DrawTcev(g, img.Size, calc)
                    Case TipoFormula.CurvaCrescita
                        Formula.DrawCurvaCrescita(g, img.Size, calc)
                End Select
            End Using
            Return img
        End Function

    End Module

End Namespace
