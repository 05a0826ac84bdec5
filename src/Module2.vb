''' <summary>
''' Each Declare binds the VB name on its left to the native export named in its Alias, so the two
''' can differ. hapi.dll is loaded on the first call. A missing DLL or export raises an exception at
''' that call, not at startup.
''' </summary>
Module Module2
    ''' <summary>
    ''' Long is the 64-bit VB type, so every Long return and argument in this module is marshalled
    ''' as 64 bits.
    ''' </summary>
    Declare Function hbInitAPI Lib "hapi.dll" Alias "hcInitAPI" () As Long
    ''' <summary>
    ''' A Declare without Ansi, Unicode or Auto marshals its String arguments as null-terminated
    ''' ANSI text, so characters outside the current code page may not reach the native side intact.
    ''' </summary>
    Declare Function hbConnect Lib "hapi.dll" Alias "hcConnect" (ByVal command As String) As Long
    Declare Function hbDisconnect Lib "hapi.dll" Alias "hcDisconnect" () As Long
    ''' <summary>
    ''' Declared as a Sub, so any value the export returns is ignored.
    ''' </summary>
    Declare Sub hbExit Lib "hapi.dll" Alias "hcExit" ()
    Declare Function hbExecTxt Lib "hapi.dll" Alias "hcExecTxt" (ByVal script_cmd As String) As Long
    ''' <summary>
    ''' This Alias keeps the hb prefix, so the export looked up is hbQueryTxt rather than an hc
    ''' name. The String return is converted from the native text pointer into a new .NET string.
    ''' </summary>
    Declare Function hbQueryTxt Lib "hapi.dll" Alias "hbQueryTxt" (ByVal command As String) As String
    ''' <summary>
    ''' args is passed ByRef, so the native side receives the address of the caller's IntBuff.
    ''' args_length travels separately because a bare address carries no size.
    ''' </summary>
    Declare Function hbExecBin Lib "hapi.dll" Alias "hcExecBin" (ByVal cmd As Long, ByRef args As IntBuff, ByVal args_length As Long) As Long
    ''' <summary>
    ''' The export looked up here is hfQueryBin. result and cbL are both ByRef, so the native call
    ''' can write into the caller's buffer and variable.
    ''' </summary>
    Declare Function hbQueryBin Lib "hapi.dll" Alias "hfQueryBin" (ByVal var As Long, ByVal indx1 As Long, ByVal indx2 As Long, ByRef result As IntBuff, ByRef cbL As Long) As Long
    Declare Function hbGetInt Lib "hapi.dll" Alias "hcGetInt" (ByVal hsv As Long) As Long
    Declare Function hbGetReal Lib "hapi.dll" Alias "hcGetReal" (ByVal hsv As Long) As Double
    ''' <summary>
    ''' The Vec and Arr getters fill a caller-owned buffer by reference, with max_length given as
    ''' the bound alongside it.
    ''' </summary>
    Declare Function hbGetIntVec Lib "hapi.dll" Alias "hcGetIntVec" (ByVal hsv As Long, ByRef buff As IntBuff, ByVal max_length As Long) As Long
    Declare Function hbGetIntArr Lib "hapi.dll" Alias "hcGetIntArr" (ByVal var As Long, ByRef buff As IntBuff, ByVal max_length As Long) As Long
    Declare Function hbGetRealVec Lib "hapi.dll" Alias "hcGetRealVec" (ByVal var As Long, ByRef buff As DblBuff, ByVal max_length As Long) As Long
    Declare Function hbGetRealArr Lib "hapi.dll" Alias "hcGetRealArr" (ByVal var As Long, ByRef buff As DblBuff, ByVal max_length As Long) As Long
    Declare Function hbGetIntVecElm Lib "hapi.dll" Alias "hcGetIntVecElm" (ByVal var As Long, ByVal index As Long) As Long
    Declare Function hbGetRealVecElm Lib "hapi.dll" Alias "hcGetRealVecElm" (ByVal var As Long, ByVal index As Long) As Double
    ''' <summary>
    ''' Arr variants address an element by an atom_index and molecule_index pair, while the Vec
    ''' variants take one index.
    ''' </summary>
    Declare Function hbGetIntArrElm Lib "hapi.dll" Alias "hcGetIntArrElm" (ByVal var As Long, ByVal atom_index As Long, ByVal molecule_index As Long) As Long
    Declare Function hbGetRealArrElm Lib "hapi.dll" Alias "hcGetRealArrElm" (ByVal var As Long, ByVal atom_index As Long, ByVal molecule_index As Long) As Double
    ''' <summary>
    ''' x, y and z are ByRef, so all three coordinates return through the caller's variables in one
    ''' call, apart from the Long result.
    ''' </summary>
    Declare Function hbGetRealArrXYZ Lib "hapi.dll" Alias "hcGetRealArrXYZ" (ByVal var As Long, ByVal atom_index As Long, ByVal molecule_index As Long, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Long
    Declare Function hbGetRealVecXYZ Lib "hapi.dll" Alias "hcGetRealVecXYZ" (ByVal var As Long, ByVal index As Long, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Long
    ''' <summary>
    ''' The string getters pair a ByVal String buffer with a max_length, in the same shape as
    ''' hbGetBlock.
    ''' </summary>
    Declare Function hbGetStr Lib "hapi.dll" Alias "hcGetStr" (ByVal var As Long, ByVal buff As String, ByVal max_length As Long) As Long
    Declare Function hbGetStrVecElm Lib "hapi.dll" Alias "hcGetStrVecElm" (ByVal var As Long, ByVal index As Long, ByVal buff As String, ByVal max_length As Long) As Long
    Declare Function hbGetStrArrElm Lib "hapi.dll" Alias "hcGetStrArrElm" (ByVal var As Long, ByVal atom_index As Long, ByVal molecule_index As Long, ByVal buff As String, ByVal max_length As Long) As Long
    Declare Function hbGetBlock Lib "hapi.dll" Alias "hcGetBlock" (ByVal var As Long, ByVal buff As String, ByVal max_length As Long) As Long
    ''' <summary>
    ''' The setters mirror the getters one for one, with scalar values passed by value and buffers
    ''' by reference.
    ''' </summary>
    Declare Function hbSetInt Lib "hapi.dll" Alias "hcSetInt" (ByVal hsv As Long, ByVal value As Long) As Long
    Declare Function hbSetReal Lib "hapi.dll" Alias "hcSetReal" (ByVal hsv As Long, ByVal value As Double) As Long
    Declare Function hbSetIntVec Lib "hapi.dll" Alias "hcSetIntVec" (ByVal hsv As Long, ByRef buff As IntBuff, ByVal max_length As Long) As Long
    Declare Function hbSetIntArr Lib "hapi.dll" Alias "hcSetIntArr" (ByVal var As Long, ByRef buff As IntBuff, ByVal max_length As Long) As Long
    Declare Function hbSetRealVec Lib "hapi.dll" Alias "hcSetRealVec" (ByVal var As Long, ByRef buff As DblBuff, ByVal max_length As Long) As Long
    Declare Function hbSetRealArr Lib "hapi.dll" Alias "hcSetRealArr" (ByVal var As Long, ByRef buff As DblBuff, ByVal max_length As Long) As Long
    Declare Function hbSetIntVecElm Lib "hapi.dll" Alias "hcSetIntVecElm" (ByVal var As Long, ByVal index As Long, ByVal value As Long) As Long
    Declare Function hbSetRealVecElm Lib "hapi.dll" Alias "hcSetRealVecElm" (ByVal var As Long, ByVal index As Long, ByVal value As Double) As Long
    Declare Function hbSetIntArrElm Lib "hapi.dll" Alias "hcSetIntArrElm" (ByVal var As Long, ByVal atom_index As Long, ByVal molecule_index As Long, ByVal value As Long) As Long
    Declare Function hbSetRealArrElm Lib "hapi.dll" Alias "hcSetRealArrElm" (ByVal var As Long, ByVal atom_index As Long, ByVal molecule_index As Long, ByVal value As Double) As Long
    Declare Function hbSetRealArrXYZ Lib "hapi.dll" Alias "hcSetRealArrXYZ" (ByVal var As Long, ByVal atom_index As Long, ByVal molecule_index As Long, ByVal x As Double, ByVal y As Double, ByVal z As Double) As Long
    Declare Function hbSetRealVecXYZ Lib "hapi.dll" Alias "hcSetRealVecXYZ" (ByVal var As Long, ByVal index As Long, ByVal x As Double, ByVal y As Double, ByVal z As Double) As Long
    ''' <summary>
    ''' hbSetStr and its element variants take no length argument, unlike hbSetBlock, so the native
    ''' side gets only the null-terminated ANSI text.
    ''' </summary>
    Declare Function hbSetStr Lib "hapi.dll" Alias "hcSetStr" (ByVal var As Long, ByVal buff As String) As Long
    Declare Function hbSetStrVecElm Lib "hapi.dll" Alias "hcSetStrVecElm" (ByVal var As Long, ByVal index As Long, ByVal buff As String) As Long
    Declare Function hbSetStrArrElm Lib "hapi.dll" Alias "hcSetStrArrElm" (ByVal var As Long, ByVal atom_index As Long, ByVal molecule_index As Long, ByVal buff As String) As Long
    Declare Function hbSetBlock Lib "hapi.dll" Alias "hcSetBlock" (ByVal var As Long, ByVal buff As String, ByVal max_length As Long) As Long
    ''' <summary>
    ''' The notification calls identify a variable by its name string, while the get and set calls
    ''' take a numeric Long handle.
    ''' </summary>
    Declare Function hbNotifyStart Lib "hapi.dll" Alias "hcNotifyStart" (ByVal var_name As String) As Long
    Declare Function hbNotifyStop Lib "hapi.dll" Alias "hcNotifyStop" (ByVal var_name As String) As Long
    ''' <summary>
    ''' clb is a ByVal Long, so a callback must be supplied as a numeric value rather than a
    ''' delegate.
    ''' </summary>
    Declare Function hbNotifySetup Lib "hapi.dll" Alias "hcNotifySetup" (ByVal clb As Long, ByVal NotifyWithText As Long) As Long
    Declare Function hbNotifyDataAvail Lib "hapi.dll" Alias "hcNotifyDataAvail" (ByVal var_name As String) As Long
    Declare Function hbGetNotifyData Lib "hapi.dll" Alias "hcGetNotifyData" (ByVal name As String, ByVal buffer As String, ByVal MaxBuffLength As Long) As Long
    ''' <summary>
    ''' All three timeouts are set together in one call, each passed by value.
    ''' </summary>
    Declare Function hbSetTimeouts Lib "hapi.dll" Alias "hcSetTimeouts" (ByVal ExcTimeOut As Long, ByVal QryTimeOut As Long, ByVal RstTimeOut As Long) As Long
    Declare Function hbLastError Lib "hapi.dll" Alias "hcLastError" (ByVal last_error As String) As Long
    Declare Function hbGetErrorAction Lib "hapi.dll" Alias "hcGetErrorAction" () As Long
    ''' <summary>
    ''' action is an Integer, which is 32 bits, unlike the 64-bit Long arguments everywhere else in
    ''' this module.
    ''' </summary>
    Declare Function hbSetErrorAction Lib "hapi.dll" Alias "hcSetErrorAction" (ByVal action As Integer) As Long

End Module
