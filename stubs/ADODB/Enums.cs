// Stand-in for the ADODB enums (Microsoft ActiveX Data Objects) the program uses, with ADO's numeric values.
namespace ADODB
{
    public enum CursorLocationEnum
    {
        adUseServer = 2,
        adUseClient = 3
    }

    public enum CursorTypeEnum
    {
        adOpenUnspecified = -1,
        adOpenForwardOnly = 0,
        adOpenKeyset = 1,
        adOpenDynamic = 2
    }

    public enum LockTypeEnum
    {
        adLockUnspecified = -1,
        adLockReadOnly = 1,
        adLockPessimistic = 2,
        adLockOptimistic = 3
    }

    public enum DataTypeEnum
    {
        adEmpty = 0,
        adInteger = 3,
        adDouble = 5
    }

    public enum ParameterDirectionEnum
    {
        adParamInput = 1
    }

    public enum ObjectStateEnum
    {
        adStateClosed = 0,
        adStateOpen = 1
    }
}
