' Defines the data shapes behind the balancer configuration. Selection and Numeric pair a caption
' with a value, each Group structure bundles the values of one settings panel, and
' BatteryBalancerParameters gathers every panel into one value that XmlSerializer can write out.
' Several Group constructors copy caption text from Form1's controls, so those controls must
' already exist when the groups are built. The two byte enums hold the codes for an XMODEM
' exchange and for a configuration command set.
Imports System.IO.Ports
Imports System.Xml
Imports System.Xml.Serialization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents RadioButton6 As RadioButton

    ''' <summary>
    ''' Pairs a caption with an on/off choice. XmlSerializer writes the caption as a title attribute
    ''' and Value as a child element, so renaming either member changes the saved XML.
    ''' </summary>
    Public Structure Selection
        <XmlAttribute("title")>
        Dim HeadingText As String
        Dim Value As Boolean
        Sub New(p1 As String, p2 As Boolean)
            HeadingText = p1
            Value = p2
        End Sub
    End Structure

    ''' <summary>
    ''' Same layout as Selection but holds a Decimal, so numeric settings keep exact decimal values
    ''' rather than binary floating-point approximations.
    ''' </summary>
    Public Structure Numeric
        <XmlAttribute("title")>
        Dim HeadingText As String
        Dim Value As Decimal
        Sub New(p1 As String, p2 As Decimal)
            HeadingText = p1
            Value = p2
        End Sub
    End Structure

    Public Structure Group0     'Version Control GroupBox
        Dim FirmwareName As String
        Dim ConfigVersion As Integer
        Sub New(p1 As String, p2 As Integer)
            FirmwareName = p1
            ConfigVersion = p2
        End Sub
    End Structure

    Public Structure Group1 'Number of Cells GroupBox
        ''' <summary>
        ''' Stays Nothing when the structure is created without calling this constructor, as any
        ''' array field of a default Structure value does.
        ''' </summary>
        Dim CellCount() As Selection
        Sub New(p1 As Boolean, p2 As Boolean, p3 As Boolean)
            ' The captions are read when the group is constructed, so the array always has three
            ' entries in RadioButton6, 7, 8 order; for example, New Group1(False, True, False)
            ' marks only RadioButton7's caption as chosen.
            CellCount = {New Selection(Form1.RadioButton6.Text, p1), New Selection(Form1.RadioButton7.Text, p2), New Selection(Form1.RadioButton8.Text, p3)}
        End Sub
    End Structure

    Public Structure Group4 'Balancing Control GroupBox
        Dim ControlOptions() As Selection 'index0=External input, index1=Persistent input, index2=Voltage-high or low input, index3=Temperature input, index4=Voltage-balance input
        Dim Thresholds() As Numeric  'index0=Battery voltage threshold, index1=Analog-voltage threshold
        Dim AllowSleep As Boolean   'Used in Control Inputs section
        Dim TimeAwake As Decimal    'Used in Control Inputs section
        Sub New(p1 As Boolean,
                p2 As Boolean,
                p3 As Boolean,
                p4 As Boolean,
                p5 As Boolean,
                p6 As Decimal,
                p7 As Decimal,
                p8 As Boolean,
                p9 As Decimal)
            ' The order here fixes the index meanings listed on ControlOptions: p1 through p5 map
            ' to RadioButton1 through RadioButton5 in turn.
            ControlOptions = {New Selection(Form1.RadioButton1.Text, p1), New Selection(Form1.RadioButton2.Text, p2), New Selection(Form1.RadioButton3.Text, p3), New Selection(Form1.RadioButton4.Text, p4), New Selection(Form1.RadioButton5.Text, p5)}
            ' These captions are fixed strings rather than control text, so editing the form does
            ' not change them.
            Thresholds = {New Numeric("Battery voltage", p6), New Numeric("Analog voltage", p7)}
            AllowSleep = p8
            TimeAwake = p9
        End Sub
    End Structure

    Public Structure Group5 'Cell Voltage Limits GroupBox
        Dim VoltageLimits() As Numeric  'index0=Maximum Cell Voltage, index1=Minimum Cell Voltage, index2=Voltage Tolerance
        Sub New(p1 As Decimal,
                p2 As Decimal,
                p3 As Decimal)
            ' The captions come from three labels, so editing those labels' text changes the
            ' titles written into saved configurations.
            VoltageLimits = {New Numeric(Form1.Label4.Text, p1), New Numeric(Form1.Label20.Text, p2), New Numeric(Form1.Label21.Text, p3)}
        End Sub
    End Structure

    Public Structure Group6 'CAN Interface GroupBox
        Dim Enabled As Boolean
        Dim BitRate As Integer
        Dim Address As Decimal
        Dim PacketStreaming As Boolean
        Dim PacketPeriod As Decimal
        Sub New(p1 As Boolean,
                p2 As Integer,
                p3 As Decimal,
                p4 As Boolean,
                p5 As Decimal)
            Enabled = p1
            BitRate = p2
            Address = p3
            PacketStreaming = p4
            PacketPeriod = p5
        End Sub
    End Structure

    Public Structure Group7 'PMU Integration GroupBox
        Dim InstalledSide As Integer
        Dim Address As Decimal
        Dim TemperatureLimits() As Numeric  'index0=Minimum Battery Temperature, index1=Maximum Battery Temperature
        Sub New(p1 As Integer,
                p2 As Decimal,
                p3 As Decimal,
                p4 As Decimal)
            InstalledSide = p1
            Address = p2
            ' p3 becomes the minimum and p4 the maximum, and nothing checks that p3 is below p4.
            TemperatureLimits = {New Numeric("Minimum battery temperature", p3), New Numeric("Maximum battery temperature", p4)}
        End Sub
    End Structure

    Public Structure Group8 'Visual Indicators GroupBox
        Dim Thresholds() As Numeric  'index0=LED Voltage Threshold, index1=LED Blink Duration
        Sub New(p1 As Decimal,
                p2 As Decimal)
            Thresholds = {New Numeric(Form1.Label28.Text, p1), New Numeric(Form1.Label30.Text, p2)}
        End Sub
    End Structure

    ''' <summary>
    ''' Holds one value from each group. Because it is a Structure, assigning it copies the Group
    ''' fields, but the arrays inside them remain shared references.
    ''' </summary>
    Public Structure BatteryBalancerParameters
        Dim VersionControl As Group0
        Dim NumberOfCells As Group1
        Dim BalancingControl As Group4
        Dim CellVoltageLimits As Group5
        Dim CANInterface As Group6
        Dim PMUIntegration As Group7
        Dim VisualIndicators As Group8

        Sub New(p1 As Group0,
                p2 As Group1,
                p3 As Group4,
                p4 As Group5,
                p5 As Group6,
                p6 As Group7,
                p7 As Group8)
            VersionControl = p1
            NumberOfCells = p2
            BalancingControl = p3
            CellVoltageLimits = p4
            CANInterface = p5
            PMUIntegration = p6
            VisualIndicators = p7
        End Sub
    End Structure
    ''' <summary>
    ''' These are the standard XMODEM control bytes. C is the ASCII letter 'C', which a receiver
    ''' sends to ask for a transfer with CRC checking.
    ''' </summary>
    Public Enum Xmodem As Byte
        SOH = 1
        EOT = 4
        ACK = 6
        C = 67
    End Enum
    Public Enum ConfigCmd As Byte
        ''' <summary>
        ''' At 254 this lies above the command codes 0 to 7, so it never equals any of them.
        ''' </summary>
        StartByte = 254
        Set_Balancing_State = 0
        Set_Get_Parameters = 1
        Get_Measured_Values = 2
        Get_GPIO_Registers = 3
        Get_Cell_Count = 4
        Get_Firmware_Version = 5
        Get_Serial_Number = 6
        Reset = 7
    End Enum

End Class
