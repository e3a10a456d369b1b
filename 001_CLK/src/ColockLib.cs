using System.Runtime.InteropServices;

/// <summary>
/// Result codes from the native library. Success is 3964, not zero, so callers must compare against
/// Successful rather than test for zero.
/// </summary>
public class ColockLib {
    // Successful: Program registered.
    // Do not change this value!
    public const int Successful = 3964;

    // InvalidActivationCode: The user entered an incorrect activation code in the activation window.
    public const int InvalidActivationCode = 4903;

    // IniFileNotFound: There is no information for the application in the file you are checking with cCheckLock. 
    // If the ParamFile was not found, the file will be created, so the lock passes this error.
    public const int IniFileNotFound = 5253;

    // IniFileDamagedOrIncorrectPassword: Either someone edited the INI(48-bit number was changed), 
    // or the encryption password you are passing to cCheckLock is incorrect!
    public const int IniFileDamagedOrIncorrectPassword = 7351;

    // UserCanceledActivation: The user either passed through the grace days, 
    // or clicked cancel before entering a valid activation or trial code.
    public const int UserCanceledActivation = 8301;

    // EmptyUserActivationCode: The user clicked OK before entering an activation code in the activation window.
    public const int EmptyUserActivationCode = 4201;

    // CanNotShowActivationWindow: When there is a problem displaying the activation window, this error occurs.
    public const int CanNotShowActivationWindow = 7830;

    // InvalidFileID.
    public const int InvalidFileID = 6209;

    // Program failure
    public const int ColockFunctionFailed = 1073;

    /// <summary>
    /// Strings go out as ANSI and the caller cleans the stack; both must match the clk.dll exports
    /// or the arguments arrive garbled.
    /// </summary>
    [DllImport("clk.dll", CharSet = CharSet.Ansi, CallingConvention = CallingConvention.Cdecl)]
    public static extern int cCheckLock(
        string AppName,
        string ParamFile,
        string ParamEncPass,
        int ParamEncMethod,
        int HardwareIDMethod);
        
    /// <summary>
    /// Same arguments as cCheckLock, with OptionalMessage placed before the hardware method.
    /// </summary>
    [DllImport("clk.dll", CharSet = CharSet.Ansi, CallingConvention = CallingConvention.Cdecl)]
    public static extern int ShowLockWindow(
        string AppName,
        string ParamFile,
        string ParamEncPass,
        int ParamEncMethod,
        string OptionalMessage,
        int HardwareIDMethod);
}
