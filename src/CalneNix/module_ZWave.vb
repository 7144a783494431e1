Imports Hsui

Module module_ZWave
    Public ZWaveMainControllerManager As Zensys.PCController.Controllers.ControllerManager

    Public ZWaveAllControllerManagers As New List(Of Zensys.PCController.Controllers.ControllerManager)

    Public fmModuleManager1 As New fmModuleManager
    ''' <summary>
    ''' Loads deviceDB.xml from the BraraNix folder under the startup path when the module first
    ''' initializes.
    ''' </summary>
    Public LivingDevices As BraraNix.ZWave.DeviceDB.LivingDevice = New BraraNix.ZWave.DeviceDB.LivingDevice(Application.StartupPath & "\BraraNix\deviceDB.xml")
End Module
