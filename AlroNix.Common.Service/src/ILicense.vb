''' <summary>
''' Contract for reading, checking (with or without the time limit) and deleting a license, and
''' exposing its header and software data.
''' </summary>
Public Interface ILicense

    ReadOnly Property DatiIntestazione() As Intestazione

    ReadOnly Property DatiSoftware() As Software

    ReadOnly Property SoftwareCode() As String

    ReadOnly Property IsSoftwareLicense() As Boolean

    Function Check() As Boolean

    Function CheckWithoutTimeLimit() As Boolean

    Sub ReadLicense()

    Sub DeleteLicense()

End Interface
