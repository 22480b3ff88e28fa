' Holds the display settings of a chart with an X axis, a primary Y axis and a second Y axis:
' switches for the chart title, legend and grids, and per-axis titles, label switches, ranges and
' tick spacings, plus three series-label flags. Each public setter first asks PropertyCompare
' whether the new value matches the stored one. When it does not, and a ModifiedData delegate is
' attached, the setter invokes the delegate with a resource label, the constant 1 and the parent,
' and only then stores the value, so the listener runs while the old value is still in place.
' Reset restores every default after a single notification. The Friend SetAxis*Scale methods write
' ranges and ticks directly and raise no notification. The delegate and undo reference are not
' serialized, so a deserialized instance raises nothing until they are assigned again.
Imports DormeTo.Common

''' <summary>
''' Serialization covers every field without NonSerialized, including _parent, which is typed
''' Object; a non-null parent whose runtime type is not serializable makes serialization of this
''' object throw.
''' </summary>
<Serializable()> _
Public Class Impostazioni
    Implements DormeTo.Common.Undo.Interfaces.IRecordable


    ''' <summary>
    ''' This is set only by the constructor. It is passed as the sender and as the last argument of
    ''' every ModifiedEventArgs, so each notification identifies the owner rather than this settings
    ''' object.
    ''' </summary>
    Private _parent As Object
    Private _disegnaTitoloGrafico As Boolean
    Private _grigliaXP As Boolean
    Private _grigliaXS As Boolean
    Private _grigliaYP As Boolean
    Private _grigliaYS As Boolean
    Private _disegnaLegenda As Boolean
    Private _titoloLegenda As String
    Private _disegnaTitoloLegenda As Boolean
    ''' <summary>
    ''' These are Single, unlike the Double axis fields. Reset leaves them NaN, and in VB NaN = NaN
    ''' is False, so code that reads them must test with Single.IsNaN rather than compare them to
    ''' NaN.
    ''' </summary>
    Private _legenda_posX As Single
    Private _legenda_posY As Single


    Private _titoloAsseX As String
    Private _tracciaTitoloX As Boolean
    Private _tracciaEtichetteX As Boolean
    ''' <summary>
    ''' Reset sets all four X scale values to NaN. They are then filled either through the public
    ''' properties, which notify, or through SetAxisXScale, which does not.
    ''' </summary>
    Private _minX As Double
    Private _maxX As Double
    Private _tickPx As Double
    Private _tickSx As Double

    ''' <summary>
    ''' This group mirrors the X axis group field for field and is written by the Y properties and
    ''' by SetAxisYScale.
    ''' </summary>
    Private _titoloAsseY As String
    Private _tracciaTitoloY As Boolean
    Private _tracciaEtichetteY As Boolean
    Private _minY As Double
    Private _maxY As Double
    Private _tickPy As Double
    Private _tickSy As Double

    ''' <summary>
    ''' The second Y axis has its own independent range and ticks, so nothing here ties MinY2 or
    ''' MaxY2 to MinY or MaxY.
    ''' </summary>
    Private _titoloAsseY2 As String
    Private _tracciaTitoloY2 As Boolean
    Private _tracciaEtichetteY2 As Boolean
    Private _minY2 As Double
    Private _maxY2 As Double
    Private _tickPy2 As Double
    Private _tickSy2 As Double

    ''' <summary>
    ''' The three series-label flags start False after Reset. Their setters pass literal names
    ''' instead of resource strings in the notification.
    ''' </summary>
    Private _serie1Label As Boolean
    Private _serie2Label As Boolean
    Private _serie3Label As Boolean

    ''' <summary>
    ''' Because of NonSerialized, both fields are Nothing after deserialization. Every setter checks
    ''' ModifiedData for Nothing before invoking it, so a restored object works silently until the
    ''' owner attaches a delegate again.
    ''' </summary>
    <NonSerialized()> _
    Private _modifiedData As DormeTo.Common.Undo.ModifiedDataDelegate
    <NonSerialized()> _
    Private _undoReference As DormeTo.Common.Undo.MainUndoRedo

    ''' <summary>
    ''' The parent is stored before Reset runs. Reset's notification is skipped here because
    ''' ModifiedData is still Nothing, so a new instance starts from the defaults without announcing
    ''' a change.
    ''' </summary>
    Public Sub New(ByVal parent As Object)
        _parent = parent
        Call Reset()
    End Sub



    ''' <summary>
    ''' Setter pattern shared by every property below. PropertyCompare decides whether anything
    ''' happens; when it reports a match, there is neither a notification nor an assignment.
    ''' Otherwise the delegate is called before the field changes, so a listener that reads the
    ''' parent's state sees the value being replaced.
    ''' </summary>
    Public Property DisegnaTitoloGrafico() As Boolean
        Get
            Return _disegnaTitoloGrafico
        End Get
        Set(ByVal value As Boolean)
            ' After Reset this flag is True. Assigning True again goes through
            ' PropertyCompare(True, True), and the If body runs only if that call returns False.
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _disegnaTitoloGrafico)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.DisegnaTitoloGrafico, 1, _parent))
                End If
                _disegnaTitoloGrafico = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The primary grid switches for X and Y default to True, and the secondary ones (XS, YS)
    ''' default to False.
    ''' </summary>
    Public Property GrigliaXP() As Boolean
        Get
            Return _grigliaXP
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _grigliaXP)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.GrigliaXP, 1, _parent))
                End If
                _grigliaXP = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as GrigliaXP, with its own resource label so that undo entries stay
    ''' distinguishable.
    ''' </summary>
    Public Property GrigliaXS() As Boolean
        Get
            Return _grigliaXS
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _grigliaXS)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.GrigliaXS, 1, _parent))
                End If
                _grigliaXS = value
            End If
        End Set
    End Property

    Public Property GrigliaYP() As Boolean
        Get
            Return _grigliaYP
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _grigliaYP)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.GrigliaYP, 1, _parent))
                End If
                _grigliaYP = value
            End If
        End Set
    End Property

    Public Property GrigliaYS() As Boolean
        Get
            Return _grigliaYS
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _grigliaYS)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.GrigliaYS, 1, _parent))
                End If
                _grigliaYS = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reset turns the legend on but turns its title off, with an empty title text.
    ''' </summary>
    Public Property DisegnaLegenda() As Boolean
        Get
            Return _disegnaLegenda
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _disegnaLegenda)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.DisegnaLegenda, 1, _parent))
                End If
                _disegnaLegenda = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is a String property, so PropertyCompare may receive Nothing on either side if a caller
    ''' assigns Nothing. Reset stores String.Empty, not Nothing.
    ''' </summary>
    Public Property TitoloLegenda() As String
        Get
            Return _titoloLegenda
        End Get
        Set(ByVal value As String)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _titoloLegenda)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.TitoloLegenda, 1, _parent))
                End If
                _titoloLegenda = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' DisegnaTitoloLegenda and TitoloLegenda are independent; setting a title does not switch this
    ''' flag on.
    ''' </summary>
    Public Property DisegnaTitoloLegenda() As Boolean
        Get
            Return _disegnaTitoloLegenda
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _disegnaTitoloLegenda)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.DisegnaTitoloLegenda, 1, _parent))
                End If
                _disegnaTitoloLegenda = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The resource key matches the property name exactly, while the axis properties below use keys
    ''' that start in lowercase.
    ''' </summary>
    Public Property Legenda_posX() As Single
        Get
            Return _legenda_posX
        End Get
        Set(ByVal value As Single)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _legenda_posX)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.Legenda_posX, 1, _parent))
                End If
                _legenda_posX = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like Legenda_posX, this is NaN after Reset until a caller assigns a number.
    ''' </summary>
    Public Property Legenda_posY() As Single
        Get
            Return _legenda_posY
        End Get
        Set(ByVal value As Single)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _legenda_posY)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.Legenda_posY, 1, _parent))
                End If
                _legenda_posY = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the X axis title text, empty after Reset. TracciaTitoloX, a separate flag that
    ''' defaults to True, is kept apart from the text.
    ''' </summary>
    Public Property TitoloAsseX() As String
        Get
            Return _titoloAsseX
        End Get
        Set(ByVal value As String)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _titoloAsseX)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.titoloAsseX, 1, _parent))
                End If
                _titoloAsseX = value
            End If
        End Set
    End Property

    Public Property TracciaTitoloX() As Boolean
        Get
            Return _tracciaTitoloX
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tracciaTitoloX)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tracciaTitoloX, 1, _parent))
                End If
                _tracciaTitoloX = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the label switch for the X axis, True after Reset.
    ''' </summary>
    Public Property TracciaEtichetteX() As Boolean
        Get
            Return _tracciaEtichetteX
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tracciaEtichetteX)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tracciaEtichetteX, 1, _parent))
                End If
                _tracciaEtichetteX = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as given. This class keeps no relation between MinX and MaxX, so either
    ''' may be NaN or larger than the other.
    ''' </summary>
    Public Property MinX() As Double
        Get
            Return _minX
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _minX)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.minX, 1, _parent))
                End If
                _minX = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting MinX and then MaxX produces two separate notifications, one for each property.
    ''' SetAxisXScale changes both without any notification.
    ''' </summary>
    Public Property MaxX() As Double
        Get
            Return _maxX
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _maxX)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.maxX, 1, _parent))
                End If
                _maxX = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' TickPx and TickSx are independent doubles; nothing here requires one to divide the other or
    ''' to fit inside MinX..MaxX.
    ''' </summary>
    Public Property TickPx() As Double
        Get
            Return _tickPx
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tickPx)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tickPx, 1, _parent))
                End If
                _tickPx = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' This is the X tick value that pairs with TickPx, and its setter follows the same
    ''' compare-notify-assign order.
    ''' </summary>
    Public Property TickSx() As Double
        Get
            Return _tickSx
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tickSx)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tickSx, 1, _parent))
                End If
                _tickSx = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' The Y axis properties repeat the X axis set one to one, and each uses its own resource key.
    ''' </summary>
    Public Property TitoloAsseY() As String
        Get
            Return _titoloAsseY
        End Get
        Set(ByVal value As String)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _titoloAsseY)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.titoloAsseY, 1, _parent))
                End If
                _titoloAsseY = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This flag defaults to True and is independent of whether TitoloAsseY holds any text.
    ''' </summary>
    Public Property TracciaTitoloY() As Boolean
        Get
            Return _tracciaTitoloY
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tracciaTitoloY)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tracciaTitoloY, 1, _parent))
                End If
                _tracciaTitoloY = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the label switch for the primary Y axis, True after Reset.
    ''' </summary>
    Public Property TracciaEtichetteY() As Boolean
        Get
            Return _tracciaEtichetteY
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tracciaEtichetteY)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tracciaEtichetteY, 1, _parent))
                End If
                _tracciaEtichetteY = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' It is NaN after Reset until either this setter or SetAxisYScale assigns a value.
    ''' </summary>
    Public Property MinY() As Double
        Get
            Return _minY
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _minY)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.minY, 1, _parent))
                End If
                _minY = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the upper range value for the primary Y axis, stored without validation.
    ''' </summary>
    Public Property MaxY() As Double
        Get
            Return _maxY
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _maxY)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.maxY, 1, _parent))
                End If
                _maxY = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The primary tick for Y can also be written by SetAxisYScale, which skips notification.
    ''' </summary>
    Public Property TickPy() As Double
        Get
            Return _tickPy
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tickPy)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tickPy, 1, _parent))
                End If
                _tickPy = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the Y tick value that pairs with TickPy.
    ''' </summary>
    Public Property TickSy() As Double
        Get
            Return _tickSy
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tickSy)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tickSy, 1, _parent))
                End If
                _tickSy = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The second Y axis has its own title, separate from TitoloAsseY, and it is empty after Reset.
    ''' </summary>
    Public Property TitoloAsseY2() As String
        Get
            Return _titoloAsseY2
        End Get
        Set(ByVal value As String)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _titoloAsseY2)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.titoloAsseY2, 1, _parent))
                End If
                _titoloAsseY2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This flag defaults to True, as for the other two axes.
    ''' </summary>
    Public Property TracciaTitoloY2() As Boolean
        Get
            Return _tracciaTitoloY2
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tracciaTitoloY2)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tracciaTitoloY2, 1, _parent))
                End If
                _tracciaTitoloY2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the label switch for the second Y axis.
    ''' </summary>
    Public Property TracciaEtichetteY2() As Boolean
        Get
            Return _tracciaEtichetteY2
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tracciaEtichetteY2)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tracciaEtichetteY2, 1, _parent))
                End If
                _tracciaEtichetteY2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The range of the second Y axis is independent of the primary Y range, and both start as NaN.
    ''' </summary>
    Public Property MinY2() As Double
        Get
            Return _minY2
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _minY2)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.minY2, 1, _parent))
                End If
                _minY2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the upper range value for the second Y axis; SetAxisY2Scale also writes it without
    ''' notification.
    ''' </summary>
    Public Property MaxY2() As Double
        Get
            Return _maxY2
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _maxY2)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.maxY2, 1, _parent))
                End If
                _maxY2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the primary tick for the second Y axis.
    ''' </summary>
    Public Property TickPy2() As Double
        Get
            Return _tickPy2
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tickPy2)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tickPy2, 1, _parent))
                End If
                _tickPy2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the tick value that pairs with TickPy2 and the last of the axis properties.
    ''' </summary>
    Public Property TickSy2() As Double
        Get
            Return _tickSy2
        End Get
        Set(ByVal value As Double)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _tickSy2)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.tickSy2, 1, _parent))
                End If
                _tickSy2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The notification name here is the literal "Serie1Label" instead of a My.Resources entry, so
    ''' it is not localized like the other labels.
    ''' </summary>
    Public Property Serie1Label() As Boolean
        Get
            Return _serie1Label
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _serie1Label)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs("Serie1Label", 1, _parent))
                End If
                _serie1Label = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same as Serie1Label, for the second series flag.
    ''' </summary>
    Public Property Serie2Label() As Boolean
        Get
            Return _serie2Label
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _serie2Label)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs("Serie2Label", 1, _parent))
                End If
                _serie2Label = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same as Serie1Label, for the third series flag.
    ''' </summary>
    Public Property Serie3Label() As Boolean
        Get
            Return _serie3Label
        End Get
        Set(ByVal value As Boolean)
            If Not (DormeTo.Common.Undo.MainUndoRedo.PropertyCompare(value, _serie3Label)) Then
                If ModifiedData IsNot Nothing Then
                    ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs("Serie3Label", 1, _parent))
                End If
                _serie3Label = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This member belongs to IRecordable. It stores the delegate with no checks, so assigning
    ''' Nothing stops all notifications from the setters and from Reset.
    ''' </summary>
    Public Property ModifiedData() As DormeTo.Common.Undo.ModifiedDataDelegate Implements DormeTo.Common.Undo.Interfaces.IRecordable.ModifiedData
        Get
            Return _modifiedData
        End Get
        Set(ByVal value As DormeTo.Common.Undo.ModifiedDataDelegate)
            _modifiedData = value
        End Set
    End Property

    ''' <summary>
    ''' This member belongs to IRecordable. It is only stored and returned; no other member of this
    ''' class reads it.
    ''' </summary>
    Public Property UndoReference() As DormeTo.Common.Undo.MainUndoRedo Implements DormeTo.Common.Undo.Interfaces.IRecordable.UndoReference
        Get
            Return _undoReference
        End Get
        Set(ByVal value As DormeTo.Common.Undo.MainUndoRedo)
            _undoReference = value
        End Set
    End Property

    ''' <summary>
    ''' Reset sends one notification with the reset label and then writes the fields directly rather
    ''' than through the properties, so a full reset makes one notification instead of one per
    ''' setting. The notification comes before the writes, so the listener still sees the old
    ''' settings. _parent and the two non-serialized references are left as they are.
    ''' </summary>
    Public Sub Reset()

        If ModifiedData IsNot Nothing Then
            ModifiedData.Invoke(_parent, New DormeTo.Common.Undo.UndoEventArgs.ModifiedEventArgs(My.Resources.strings.reset_grafico, 1, _parent))
        End If

        ' Chart title on, primary X grid on, secondary X grid off.
        _disegnaTitoloGrafico = True
        _grigliaXP = True
        _grigliaXS = False

        _grigliaYP = True
        _grigliaYS = False

        _disegnaLegenda = True
        _titoloLegenda = String.Empty
        _disegnaTitoloLegenda = False
        ' The legend position is NaN until something assigns it.
        _legenda_posX = Single.NaN
        _legenda_posY = Single.NaN


        _titoloAsseX = String.Empty
        _tracciaTitoloX = True
        _tracciaEtichetteX = True
        ' All X range and tick values become NaN; the same happens for Y and Y2 below.
        _minX = Double.NaN
        _maxX = Double.NaN
        _tickPx = Double.NaN
        _tickSx = Double.NaN

        _titoloAsseY = String.Empty
        _tracciaTitoloY = True
        _tracciaEtichetteY = True
        _minY = Double.NaN
        _maxY = Double.NaN
        _tickPy = Double.NaN
        _tickSy = Double.NaN

        _titoloAsseY2 = String.Empty
        _tracciaTitoloY2 = True
        _tracciaEtichetteY2 = True
        _minY2 = Double.NaN
        _maxY2 = Double.NaN
        _tickPy2 = Double.NaN
        _tickSy2 = Double.NaN

        ' The series-label flags end the reset, all set to False.
        _serie1Label = False
        _serie2Label = False
        _serie3Label = False
    End Sub

    ''' <summary>
    ''' This is a Friend method, so only code in this assembly can call it. It writes all four X
    ''' values at once and bypasses both PropertyCompare and ModifiedData. Example: SetAxisXScale(0,
    ''' 100, 10, 2) leaves MinX 0, MaxX 100, TickPx 10 and TickSx 2 with no notification, whereas
    ''' assigning the same values through the four properties could raise up to four notifications.
    ''' </summary>
    Friend Sub SetAxisXScale(ByVal minValue As Double, ByVal maxValue As Double, ByVal primaryTick As Double, ByVal secondaryTick As Double)
        _minX = minValue
        _maxX = maxValue
        _tickPx = primaryTick
        _tickSx = secondaryTick

    End Sub

    ''' <summary>
    ''' This is the Y counterpart of SetAxisXScale: it writes the range and ticks directly and
    ''' records nothing through ModifiedData.
    ''' </summary>
    Friend Sub SetAxisYScale(ByVal minValue As Double, ByVal maxValue As Double, ByVal primaryTick As Double, ByVal secondaryTick As Double)
        _minY = minValue
        _maxY = maxValue
        _tickPy = primaryTick
        _tickSy = secondaryTick

    End Sub

    ''' <summary>
    ''' This is the same direct write for the second Y axis. Its arguments are stored in order as
    ''' minimum, maximum, primary tick and secondary tick.
    ''' </summary>
    Friend Sub SetAxisY2Scale(ByVal minValue As Double, ByVal maxValue As Double, ByVal primaryTick As Double, ByVal secondaryTick As Double)
        _minY2 = minValue
        _maxY2 = maxValue
        _tickPy2 = primaryTick
        _tickSy2 = secondaryTick

    End Sub


End Class
