Imports System.Threading
''' <summary>
''' Shared by the timer callback and every sampling thread.
''' </summary>
Module Module1
    ' Ethernet PMAC object
    Public g_objPmac As PmacSDK.IEthPmacDevice
    Public g_objPmacCtrl As PmacControls.PComPmac_Ctrl
    ' Global variable to know if the sampling thread is still working
    Public g_SamplingTHActive As Boolean = False
End Module
