Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows.Forms

<Serializable()>
Public Class Zona
    Private _nome As String
    Private _descrizione As String
    Private _mappa As Image
    Private _serie_ls As New List(Of Parametro) 'serie di tempo/parametri
    Private _serie_ts As New List(Of Parametro) 'serie Ts(t)
    Private _elencoSottozone As New List(Of Sottozona)

    ''' <summary>
    ''' sets or gets the zone name
    ''' </summary>
    Public Property Nome() As String
        Get
            Return _nome
        End Get
        Set(ByVal value As String)
            _nome = value
        End Set
    End Property

    ''' <summary>
    ''' sets or gets the zone description
    ''' </summary>
    Public Property Descrizione() As String
        Get
            Return _descrizione
        End Get
        Set(ByVal value As String)
            _descrizione = value
        End Set
    End Property

    ''' <summary>
    ''' sets or gets the zone bitmap
    ''' </summary>
    Public Property Mappa() As Image
        Get
            Return _mappa
        End Get
        Set(ByVal value As Image)
            _mappa = value
        End Set
    End Property

    ''' <summary>
    ''' Gets value for specified duration
    ''' </summary>
    Default Public ReadOnly Property Ls(ByVal t As Integer) As Double
        Get
            ' This is the default property, so zona(24) is the same as zona.Ls(24).
            For Each par In _serie_ls
                If par.Durata = t Then
                    Return par.Param
                End If
            Next
            ' A missing duration gives NaN, not an exception; check with Ls_ContainsDurata or
            ' Double.IsNaN.
            Return Double.NaN
        End Get
    End Property
    ''' <summary>
    ''' Returns the live list. Adding to it directly skips the duplicate replacement and the sorting
    ''' done by Add_LsTs.
    ''' </summary>
    Public ReadOnly Property Serie_ls() As List(Of Parametro)
        Get
            Return _serie_ls
        End Get
    End Property

    ''' <summary>
    ''' True if parameters are setted for the specified duration  
    ''' </summary>
    ''' <param name="t">duration in hours</param>
    Public ReadOnly Property Ls_ContainsDurata(ByVal t As Integer) As Boolean
        Get
            For Each par In _serie_ls
                If par.Durata = t Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Gets the parameter for specified duration 
    ''' </summary>
    ''' <param name="t">duration in hours</param>
    Public ReadOnly Property Param_Ls(ByVal t As Integer) As Parametro
        Get
            For Each par In _serie_ls
                If par.Durata = t Then
                    Return par
                End If
            Next
            ' A missing duration gives a new Parametro that is not in the series, never Nothing.
            Return New Parametro()
        End Get
    End Property

    ''' <summary>
    ''' Gets value for specified duration
    ''' </summary>
    Public ReadOnly Property Ts(ByVal t As Integer) As Double 'di Ts
        Get
            For Each par In _serie_ts
                If par.Durata = t Then
                    Return par.Param
                End If
            Next
            Return Double.NaN
        End Get
    End Property
    Public ReadOnly Property Serie_ts() As List(Of Parametro) 'di Ts
        Get
            Return _serie_ts
        End Get
    End Property

    ''' <summary>
    ''' True if parameters are setted for the specified duration  
    ''' </summary>
    Public ReadOnly Property Ts_ContainsDurata(ByVal t As Integer) As Boolean
        Get
            For Each par In _serie_ts
                If par.Durata = t Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property
    ''' <summary>
    ''' gets the parameter for specified duration 
    ''' </summary>
    Public ReadOnly Property Param_Ts(ByVal t As Integer) As Parametro
        Get
            For Each par In _serie_ts
                If par.Durata = t Then
                    Return par
                End If
            Next
            Return New Parametro()
        End Get
    End Property

    Public ReadOnly Property ElencoSottozone() As List(Of Sottozona)
        Get
            Return _elencoSottozone
        End Get
    End Property
    ''' <summary>
    ''' each value is added to _serie_ls (and _serie_ts), in order of duration
    ''' so _serie_ls is always ordered
    ''' </summary>            
    Public ReadOnly Property ListaDurate() As List(Of Integer)
        Get
            ' Only _serie_ls is read. This also serves Ts because Add_LsTs and RemoveParameters
            ' always change both series together.
            Dim x As New List(Of Integer)
            For Each par In _serie_ls
                If (Not x.Contains(par.Durata)) Then
                    x.Add(par.Durata)
                End If
            Next
            Return x
        End Get
    End Property

    Public Function AddSottozona() As Sottozona
        ' The new sub-zone is given this zone and is also added to ElencoSottozone.
        Dim sz = New Sottozona(Me)
        _elencoSottozone.Add(sz)
        Return sz
    End Function

    ''' <summary>
    ''' Add values for specified duration 
    ''' </summary>
    ''' <param name="durata">duration in hours</param>
    ''' <param name="ls">the value of linear coefficient</param>
    ''' <param name="ts">the value of logarithmic coefficient</param>
    ''' <returns>False is ls or ts are NaN</returns>
    Public Function Add_LsTs(ByVal durata As Integer, ByVal ls As Double, ByVal ts As Double) As Boolean
        ' Infinity is rejected as well as NaN. The check runs before either series is touched, so
        ' a rejected call leaves both series unchanged.
        If Common.Helper.IsNaN_Or_Infinity(ls) OrElse Common.Helper.IsNaN_Or_Infinity(ts) Then
            Return False
        End If
        ' Each duration appears at most once per series. Adding an existing duration first removes
        ' the old pair, so Add_LsTs(24, a, b) replaces the values for 24 hours.
        If Ts_ContainsDurata(durata) OrElse Ls_ContainsDurata(durata) Then
            RemoveParameters(durata)
        End If
        Dim par As New Parametro(durata, ls)
        _serie_ts.Add(New Parametro(durata, ts))
        _serie_ls.Add(par)
        'order
        _serie_ls.Sort()
        _serie_ts.Sort()
        Return True
    End Function

    ''' <summary>
    ''' remove Ls(t) and Ts(t) parameters
    ''' </summary>
    ''' <param name="t">duration in hours</param>
    Public Function RemoveParameters(ByVal t As Integer) As Boolean
        ' Or, not OrElse, so both removals always run. The result is True if either series held an
        ' entry for t.
        Return _serie_ls.Remove(Param_Ls(t)) Or _serie_ts.Remove(Param_Ts(t))
    End Function

    Public Sub AddBitmap()
        Dim Af As New OpenFileDialog
        Af.Filter = My.DormeTo_Hydrology_RegioniTcev.My.Resources.RegioniTcev.strListaBitmap
        Af.Title = "Import bitmap"
        ' The map changes only on OK; cancelling keeps the current map.
        If Af.ShowDialog = DialogResult.OK Then
            Dim bmp = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(Af.FileName)))
            Dim old = _mappa
            _mappa = bmp
            If old IsNot Nothing Then old.Dispose()
        End If
    End Sub

    Public Sub AddMetafile()
        Dim Af As New OpenFileDialog
        Af.Filter = My.DormeTo_Hydrology_RegioniTcev.My.Resources.RegioniTcev.strListaMetafile
        Af.Title = "Import metafile"
        If Af.ShowDialog = DialogResult.OK Then
            Dim mf = New Metafile(New IO.MemoryStream(IO.File.ReadAllBytes(Af.FileName)))
            Dim old = _mappa
            _mappa = mf
            If old IsNot Nothing Then old.Dispose()
        End If
    End Sub

End Class
