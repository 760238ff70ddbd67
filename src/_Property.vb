' Holds one property entry: a caption, a kind, a group and a loosely typed value, each freely
' readable and replaceable with no checks.
Option Strict On
Option Explicit On

Public Class _Property
#Region "Declarations"
  Private _type As PropertyType
  Private _group As GroupKey
  Private _caption As String
  Private _value As Object
#End Region

#Region "Constructor"
  ''' <summary>
  ''' value is a String, so a new entry's Value starts as a String, empty when omitted, whatever its
  ''' Type.
  ''' </summary>
  Public Sub New(ByVal type As PropertyType, _
                 ByVal group As GroupKey, _
                 ByVal caption As String, _
                 Optional ByVal value As String = "")

    _type = type
    _group = group
    _caption = caption
    _value = value
  End Sub
#End Region

#Region "Enums"
  ''' <summary>
  ''' Brackets let keywords such as String and Integer serve as member names.
  ''' </summary>
  Public Enum PropertyType
    [String]
    [Integer]
    [Double]
    [Boolean]
    [Align]
    [Char]
    [StringArray]
    [Font]
    [File]
    [RadioGroup]
    TableCols
  End Enum

  Public Enum GroupKey
    General
    [Object]
    Position
    Methods
  End Enum
#End Region

#Region "Properties"
  Public Property Type() As PropertyType
    Get
      Return _type
    End Get
    Set(ByVal value As PropertyType)
      _type = value
    End Set
  End Property

  Public Property Group() As GroupKey
    Get
      Return _group
    End Get
    Set(ByVal value As GroupKey)
      _group = value
    End Set
  End Property

  Public Property Caption() As String
    Get
      Return _caption
    End Get
    Set(ByVal value As String)
      _caption = value
    End Set
  End Property

  ''' <summary>
  ''' Callers must cast by Type; nothing keeps Value and Type in agreement.
  ''' </summary>
  Public Property Value() As Object
    Get
      Return _value
    End Get
    Set(ByVal value As Object)
      _value = value
    End Set
  End Property
#End Region
End Class
