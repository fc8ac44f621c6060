Imports SmartRetailTester.Classes.CEnums
Imports UtilsLib

Namespace Classes
''' <summary>
''' ToString returns Description so the combo box shows the text, while SerialPortSpeed keeps the
''' value.
''' </summary>
Public Class CSerialPortSpeed
    'This class is used by the console serial port speeds combo box.
    'It represents all the serial speeds supported by the payment library
    'It provides the following capabilities:
    '   Holds serial port speed and description
    '   Reads the corresponding speed numeric code
    '   ToString overriding that provides:
    '       - populate ComboBox control

    Public Property SerialPortSpeed As EnuSerialPortSpeed
    Public Property Description As String

    Public Sub New(ByVal eSerialPortSpeed As EnuSerialPortSpeed, ByVal sDescription As String)
        Me.SerialPortSpeed = eSerialPortSpeed
        Me.Description = sDescription
    End Sub

    Public Overrides Function ToString() As String
        Return Description
    End Function

    ''' <summary>
    ''' The code is derived from the enum value alone, so editing Description never changes it.
    ''' </summary>
    Public Function NumericCode() As Short
        Return UtilsL.NumberString(SerialPortSpeed)
    End Function
End Class
End Namespace
