Namespace PCRW32_VB2005
    ''' <summary>
    ''' Callback signature: the data comes as a raw pointer, with its length passed separately.
    ''' </summary>
    Friend Delegate Function ReceiveBCCEventDelegate(iPortNo As Short,
 lEvent As Integer, bpData As IntPtr, iDataLen As Short, pParam As Integer) As Short

End Namespace
