Imports System.Xml.Serialization
Imports System.IO
Imports Microsoft.VisualBasic.Devices
Imports System.Runtime.Serialization
Imports DormeTo.Hydrology.RegioniTcev.Common
Imports System.Runtime.Serialization.Formatters.Binary

<Serializable>
Public Class Regioni
    ''' <summary>
    ''' Zones owned by this object; BinaryFormatter serializes them with it, so the whole region set
    ''' is stored as one graph in one file.
    ''' </summary>
    Private ReadOnly _elencoZone As New List(Of Zona)()

#Region " Methods "
    ''' <summary>
    ''' Creates an empty Zona, appends it to the list and returns it for the caller to fill in;
    ''' nothing reaches disk until Save is called.
    ''' </summary>
    Public Function AddZona() As Zona
        Dim a As New Zona
        _elencoZone.Add(a)
        Return a
    End Function

#Region " Shared "
    Public Shared ReadOnly Property Percorso As String
        Get
            ' The data file is the FileDati setting resolved against the application's startup
            ' folder; Save, LoadDefault, Import and Export all use this one path.
            Return Path.Combine(Application.StartupPath, My.MySettings.Default.FileDati)
        End Get
    End Property
    Public Shared ReadOnly Property DatiPresenti As Boolean
        Get
            ' Every read deserializes the whole file again; the result is True only when the file
            ' exists, loads as a Regioni and holds at least one zone.
            Dim r = LoadDefault()
            If r Is Nothing Then Return False
            If r.Elenco.Count = 0 Then Return False
            Return True
        End Get
    End Property
    Public Shared Sub Import()
        Dim o As New OpenFileDialog() With
            {
                .Title = ResourceStrings.ir(2832),
                .Filter = ResourceStrings.ir(2805),
                .Multiselect = False
            }
        Dim d = o.ShowDialog()
        If d = DialogResult.OK Then
            ' The chosen file is deserialized only to validate it; the loaded object is discarded,
            ' and the raw file is what gets copied.
            If Load(o.FileName) IsNot Nothing Then
                ' Starts at Yes so the copy goes ahead without asking when there is no current
                ' data; when data exists, the question defaults to the second button.
                Dim r As DialogResult = DialogResult.Yes
                If DatiPresenti Then
                    r = MessageBox.Show(ResourceStrings.ir(2868), ResourceStrings.ir(2918), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                End If
                If r = DialogResult.Yes Then
                    Try
                        ' Overwrite is True, so the current data file is replaced byte for byte by
                        ' the imported one.
                        File.Copy(o.FileName, Percorso, True)
                        MessageBox.Show(ResourceStrings.ir(2942), ResourceStrings.ir(2998), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message, ResourceStrings.ir(3020), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    End Try
                End If
            Else
                MessageBox.Show(ResourceStrings.ir(3052), ResourceStrings.ir(3116), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    Public Shared Sub [Export]()
        ' With no loadable data holding zones, Export does nothing and shows no dialog.
        If DatiPresenti Then
            Dim o As New SaveFileDialog() With
            {
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop,
                .Title = ResourceStrings.ir(3132),
                .Filter = ResourceStrings.ir(2805)
            }
            If o.ShowDialog() = DialogResult.OK Then
                Try
                    ' Copies the stored file as it is rather than serializing a fresh object.
                    File.Copy(Percorso, o.FileName, True)
                    MessageBox.Show(ResourceStrings.ir(3168), ResourceStrings.ir(2998), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourceStrings.ir(3020), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub
#End Region

#Region " Methods "
    Friend Function Save() As Boolean
        ' FileMode.Create truncates any existing file before serialization starts, and
        ' FileShare.None blocks other access while writing.
        Using fs As Stream = File.Open(Percorso, FileMode.Create, FileAccess.Write, FileShare.None)
            Try
                Dim formatter As New BinaryFormatter

                formatter.Serialize(fs, Me)

                ' Failures inside the Try are reported as False; an exception from File.Open
                ' itself is raised before the Try and reaches the caller.
                Return True
            Catch e As IOException
                Return False
            Catch ex As SerializationException

                Return False
            Catch ex As Exception
                Return False
            End Try
        End Using
    End Function
    Friend Shared Function LoadDefault() As Regioni
        Return Load(Percorso)
    End Function
    Friend Shared Function Load(ByVal filePath As String) As Regioni
        ' A missing file yields Nothing without any attempt to open it.
        Dim fileInfo As FileInfo = New FileInfo(filePath)
        If fileInfo.Exists Then

            Using fs As Stream = File.Open(filePath, FileMode.Open, FileAccess.Read, FileShare.None)

                Try
                    Dim formatter As New BinaryFormatter()
                    ' Type names read from the stream are resolved through MainSerializationBinder
                    ' rather than the default lookup.
                    formatter.Binder = New MainSerializationBinder()
                    Dim ut As Regioni = Nothing
                    ' DirectCast throws when the root object is not a Regioni, and the Catch turns
                    ' that, like any read error, into Nothing.
                    ut = DirectCast(formatter.Deserialize(fs), Regioni)
                    Return ut
                Catch ex As Exception
                    Return Nothing
                Finally
                    fs.Close()
                End Try
            End Using
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' Each access returns a newly deserialized copy, so edits persist only if Save is called on
    ''' that same instance.
    ''' </summary>
    Public Shared ReadOnly Property Dati As Regioni
        Get
            Return LoadDefault()
        End Get
    End Property
#End Region

#End Region

#Region " Properties "
    ''' <summary>
    ''' Returns the live list, so callers can add or remove zones directly without going through
    ''' AddZona.
    ''' </summary>
    Public ReadOnly Property Elenco As List(Of Zona)
        Get
            Return _elencoZone
        End Get
    End Property
#End Region
End Class

''' <summary>
''' Sottozona
''' </summary>
<Serializable>
Public Class Sottozona

    Private _nome As String = ResourceStrings.ir(2630)
    Private ReadOnly _serie_l1 As New List(Of Parametro)
    ''' <summary>
    ''' Back reference to the owning zone, fixed at construction; the Friend constructor limits
    ''' creation to this assembly.
    ''' </summary>
    Private ReadOnly _zonaParent As Zona

#Region " Factories "
    Friend Sub New(parent As Zona)
        _zonaParent = parent
    End Sub
#End Region

#Region " Properties "
    Public Property Nome As String
        Get
            Return _nome
        End Get
        Set
            _nome = Value
        End Set
    End Property
    Public ReadOnly Property ZonaParent As Zona
        Get
            Return _zonaParent
        End Get
    End Property

    ''' <summary>
    ''' Default property: sub(durata) returns the first matching parameter's value, or NaN when no
    ''' entry has that duration.
    ''' </summary>
    Default Public ReadOnly Property L1(durata As Int32) As Double
        Get
            Dim parameter As Double = Double.NaN

            For Each a As Parametro In _serie_l1
                If a.Durata = durata Then
                    parameter = a.Param
                    Exit For
                End If
            Next

            Return parameter
        End Get
    End Property
    Public ReadOnly Property Serie_l1 As List(Of Parametro)
        Get
            Return _serie_l1
        End Get
    End Property
    Public ReadOnly Property ContainsDurata(durata As Int32) As Boolean
        Get
            Dim contains As Boolean = False

            For Each a As Parametro In _serie_l1
                If a.Durata = durata Then
                    contains = True
                    Exit For
                End If
            Next

            Return contains
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing when no entry has the given duration.
    ''' </summary>
    Public ReadOnly Property Param_L1(durata As Int32) As Parametro
        Get
            Dim parameter As Parametro = Nothing

            For Each a As Parametro In _serie_l1
                If a.Durata = durata Then
                    parameter = a
                    Exit For
                End If
            Next

            Return parameter
        End Get
    End Property
#End Region

#Region " Methods "
#Region " Public "
    ''' <summary>
    ''' A value that fails Helper.IsNumeroValido returns False and leaves the series unchanged;
    ''' otherwise any entry with the same duration is replaced, e.g. adding (24, 3.1) then (24, 2.9)
    ''' leaves one entry holding 2.9.
    ''' </summary>
    Public Function Add_L1(durata As Int32, value As Double) As Boolean
        If Common.Helper.IsNumeroValido(value) Then
            If ContainsDurata(durata) Then
                RemoveParameter(durata)
            End If

            Dim parameter As New Parametro(durata, value)

            _serie_l1.Add(parameter)
            ' Re-sorts after each insert using Parametro's default comparison, so the list keeps
            ' that order.
            _serie_l1.Sort()

            Return True
        End If

        Return False
    End Function
    Public Function RemoveParameter(durata As Int32) As Boolean
        ' With no match, Param_L1 gives Nothing, and List.Remove(Nothing) returns False unless a
        ' Nothing entry was put in through Serie_l1.
        Dim removed = _serie_l1.Remove(Param_L1(durata))

        Return removed
    End Function

#End Region

#End Region
End Class
