' Lists the serial sensor and control device kinds. The Description attributes from
' System.ComponentModel hold each kind's display label.
Imports System.ComponentModel

Public Enum SerialDeviceSensorType
    None

    <Description("4 in 1 ,亮度/溫度/濕度/大氣壓/海拔")> GY_39_4In1

    <Description("7 in 1")> SM400D2_7_In1

    <Description("CO")> CJ_200B_CO

    <Description("Human_Detect")> DL_S24G_102_R24VD1_Human_Detect
End Enum

Public Enum SerialDeviceControlType

    None

    <Description("調光")> HD4504M_Dimms

End Enum
