''' <summary>
''' Holds one definition record as plain auto-properties with no logic of its own. It carries
''' identifiers for its configuration and Gewerk, object type and layer settings, element-kind
''' flags, and XML and DWF display options such as layer color, alpha, draw order and symbol
''' settings. XML_LayerSymbolPath and XML_LayerSymbol have no As clause, so they are typed Object.
''' </summary>
Public Class DefinitionEntry
    Public Property ID As String
    Public Property ConfigID As String
    Public Property GewerkID As String
    Public Property FunctionName As String
    Public Property ObjectTyp As String
    Public Property ObjectLayer As String
    Public Property ObjectIDTyp As String
    Public Property ObjectIDLayer As String
    Public Property ObjectIDVar As String
    Public Property ObjectIDVar_HID As String
    Public Property Raumelement As Boolean
    Public Property Flaechenelement As Boolean
    Public Property Linienelement As Boolean
    Public Property Punktelement As Boolean
    Public Property OtherAttributes As Boolean
    Public Property XML_Layer As String
    Public Property XML_LayerColor As String
    Public Property XML_LayerAlpha As Integer
    Public Property XML_LayerSymbolPath
    Public Property XML_LayerSymbol
    Public Property DWF_CTB As String
    Public Property DWF_Export As Boolean
    Public Property XML_LayerDraworder As Integer
    Public Property XML_LayerShow As Boolean
    Public Property XML_LayerOutlinebold As Boolean
    Public Property XML_SymbFaktor As Integer
    Public Property XML_SymbTransparentColor As String
    Public Property XML_SymbAlignment As String
    Public Property ATTTRANSLATE As Boolean
End Class
