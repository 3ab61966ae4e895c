' Holds one entry of a position list, built either from a database row or from only a name and
' description. The row-based constructor copies the name, description, two integer status codes,
' result text and module index from named columns, turning null columns into empty strings. The
' name-and-description constructor marks the entry as not a position and leaves the other fields
' at their defaults. Each value is then exposed through a read-write property backed directly by
' its field.
Imports System.Data

Public Class PrivateClassPositionenVerwalten
    ''' <summary>
    ''' True for entries built from a table row; the two-string constructor sets it to False.
    ''' </summary>
    Private IsPosition As Boolean = True
    Private PosName, PosDescription As String
    Private PosStatusBerechnung, PosStatusNachweis As Integer
    Private PosErgebnisText, PosModulIndex As String

    Public Sub New(ByVal TableRow As DataRow)
        Me.PosName = TableRow("PositionName")
        ' A database null becomes an empty string, so this field and the result text and module
        ' index fields never hold DBNull after construction.
        Me.PosDescription = IIf(IsDBNull(TableRow("PosBeschreibung")), "", TableRow("PosBeschreibung"))
        Me.PosStatusBerechnung = TableRow("StatusBerechnung")
        Me.PosStatusNachweis = TableRow("StatusNachweis")
        Me.PosErgebnisText = IIf(IsDBNull(TableRow("ErgebnisText")), "", TableRow("ErgebnisText"))
        Me.PosModulIndex = IIf(IsDBNull(TableRow("ModulIndex")), "", TableRow("ModulIndex"))
    End Sub

    ''' <summary>
    ''' The two status fields stay 0 here, and ErgebnisText and ModulIndex stay Nothing rather than
    ''' empty strings.
    ''' </summary>
    Public Sub New(ByVal ItemName As String, ByVal ItemDescription As String)
        Me.IsPosition = False
        Me.PosName = ItemName
        Me.PosDescription = ItemDescription
    End Sub

    Public Sub Remove()
        Me.Finalize()
    End Sub


    Public Property Name() As String
        Get
            Return Me.PosName
        End Get
        Set(ByVal Value As String)
            Me.PosName = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Me.PosDescription
        End Get
        Set(ByVal Value As String)
            Me.PosDescription = Value
        End Set
    End Property

    Public Property StatusBerechnung() As Integer
        Get
            Return Me.PosStatusBerechnung
        End Get
        Set(ByVal Value As Integer)
            Me.PosStatusBerechnung = Value
        End Set
    End Property

    Public Property StatusNachweis() As Integer
        Get
            Return Me.PosStatusNachweis
        End Get
        Set(ByVal Value As Integer)
            Me.PosStatusNachweis = Value
        End Set
    End Property

    Public Property ErgebnisText() As String
        Get
            Return Me.PosErgebnisText
        End Get
        Set(ByVal Value As String)
            Me.PosErgebnisText = Value
        End Set
    End Property

    Public Property ModulIndex() As String
        Get
            Return Me.PosModulIndex
        End Get
        Set(ByVal Value As String)
            Me.PosModulIndex = Value
        End Set
    End Property

End Class
