Imports DormeTo.Hydrology.Runoff.RunoffEventArgs

Namespace Delegates

    ''' <summary>
    ''' Evento generico degli oggetti (nome cambiato, curva azzerata, pluviogramma calcolato...).
    ''' </summary>
    Public Delegate Sub GenericEventDelegate(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' ElabTcev_Liv3.RimuoviElaborazione builds these arguments with RimossaElaborazione only after
    ''' the analysis has left the list, so a handler already sees the updated list.
    ''' </summary>
    Public Delegate Sub ElaborazioneModificataDelegate(ByVal sender As Object, ByVal e As ElaborazioneModificataEventArgs)

    Public Delegate Sub StazioneModificataDelegate(ByVal sender As Object, ByVal e As StazioneModificataEventArgs)

    Public Delegate Sub SerieModificataDelegate(ByVal sender As Object, ByVal e As SerieModificataEventArgs)

    ''' <summary>
    ''' The computed and not-computed cases take separate argument types, so a handler for one
    ''' cannot be registered for the other.
    ''' </summary>
    Public Delegate Sub CurvaPioggiaCalcolataDelegate(ByVal sender As Object, ByVal e As CurvaPioggiaCalcolataEventArgs)

    Public Delegate Sub CurvaPioggiaNonCalcolataDelegate(ByVal sender As Object, ByVal e As CurvaNonCalcolataEventArgs)

    Public Delegate Sub CurvaPioggiaInsiemeModificatoDelegate(ByVal sender As Object, ByVal e As InsiemeCurvaPioggiaModificatoEventArgs)

    ''' <summary>
    ''' The rain curve, hyetograph and hydrograph each have their own error delegate and argument
    ''' type, so handlers are kept apart by object kind.
    ''' </summary>
    Public Delegate Sub CurvaPioggiaErroreDelegate(ByVal sender As Object, ByVal e As CurvaPioggiaErroreEventArgs)

    Public Delegate Sub PluviogrammaErroreDelegate(ByVal sender As Object, ByVal e As PluviogrammaErroreEventArgs)

    Public Delegate Sub IdrogrammaErroreDelegate(ByVal sender As Object, ByVal e As IdrogrammaErroreEventArgs)

End Namespace
