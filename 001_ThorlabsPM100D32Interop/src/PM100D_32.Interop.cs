using System;
using System.Text;
using System.Runtime.InteropServices;

namespace Thorlabs.PM100D_32.Interop
{
  /// <summary>
  /// Owns one native driver session, identified by _handle. Each public method forwards to the
  /// matching PInvoke entry point with that handle, turns a negative status into an
  /// ExternalException, and otherwise returns the status. Bool arguments are sent as ushort 1 or 0,
  /// and any nonzero value that comes back reads as true.
  /// </summary>
  public class PM100D: IDisposable
  {

    /// <summary>
    /// HandleRef pairs the native handle with this object. It keeps the object reachable for the
    /// length of each native call, so the finalizer cannot close the session while a call that uses
    /// it is still running. After disposal it holds a zero handle.
    /// </summary>
    private HandleRef _handle;

    /// <summary>
    /// Runs only when Dispose was never called, because Dispose suppresses finalization. It closes
    /// the session on the finalizer thread.
    /// </summary>
    ~PM100D() 
    {
      // false marks the finalizer path. Dispose(bool) still closes the handle on this path,
      // because the session belongs to the driver and not to a managed object.
      Dispose(false);
    }


    /// <summary>
    /// Starts as true so that an instance whose constructor throws counts as already disposed. The
    /// finalizer then never calls close on a session that did not open.
    /// </summary>
    private bool _disposed = true;

    /// <summary>
    /// Takes ownership of a handle opened elsewhere: Dispose and the finalizer will call close on
    /// it. If one handle is wrapped in two instances, both will close it. The handle is not checked
    /// here, so a zero handle is accepted as it is.
    /// </summary>
    public PM100D(IntPtr Instrument_Handle)
    {
      _handle = new HandleRef(this, Instrument_Handle);

      _disposed = false;
    }


    /// <summary>
    /// Opens the session named by Resource_Name, which can be a name returned by getRsrcName. If
    /// opening fails, ExternalException is thrown and nothing is left to close.
    /// </summary>
    public PM100D (string Resource_Name, bool ID_Query, bool Reset_Device)
    {

      IntPtr _localInstrumentHandle;

      // ID_Query and Reset_Device go to the driver as 1 for true and 0 for false. The handle comes
      // back through the out parameter whatever the status is, so it is stored before the status
      // is examined.
      int status = PInvoke.init( Resource_Name, Convert.ToUInt16(ID_Query), Convert.ToUInt16(Reset_Device), out _localInstrumentHandle );

      // The handle is wrapped before the status check because ThrowError passes it to errorMessage
      // to look up the failure text.
      _handle = new HandleRef(this, _localInstrumentHandle);

      // On a negative status this throws and the constructor ends before _disposed is cleared.
      // Neither Dispose nor the finalizer will then call close for this object.
      PInvoke.TestForError(_handle, status);

      // Only from this point on does Dispose or the finalizer call close on the handle.
      _disposed = false;
    }


    /// <summary>
    /// Exposes the raw handle without giving up ownership, so this instance still closes it. After
    /// disposal it reads IntPtr.Zero. Passing it to the IntPtr constructor creates a second owner,
    /// and both owners would close it.
    /// </summary>
    public IntPtr Handle
    {
        get
        {
            return _handle.Handle; 
        }
    }

/// <summary>
/// Every entry point uses stdcall and returns the driver status as an int, where a negative value
/// means failure. Strings and StringBuilder buffers use the DllImport default of ANSI marshalling.
/// For each StringBuilder, its capacity (not its length) sets the size of the native buffer the
/// driver fills.
/// </summary>
private class PInvoke
{


/****************************************************
* 	This function initializes the instrument	*
*							*
***************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_init", CallingConvention = CallingConvention.StdCall)]
	public static extern int init (string Resource_Name, ushort ID_Query, ushort Reset_Device, out IntPtr Instrument_Handle) ;


/**************************************************************
* This function searches for all connected USB and LAN        *
*	instruments                                           *
*                                                             *
*	Parameters                                            *
*	Input                                                 *
*	Instrument_Handle	Instrument handle             *
*                                                             *
*	Output                                                *
*       Resource_Count  Number of Thorlabs USB/LAN Instr.     *
*                       or -errorCode in case of an error     *
*       Return                                                *
* 	(from header file)                                    *
*                                                             *
* Note:                                                       *
* A connected device must be unused in order to be detected   *
* (e.g. it must no be opened by a 'init' command)             *
*                                                             *
* After the call of the 'findRsrc' function you can then get  *
* access to device information such as device name            *
* (type e.g. "PM100A"), device's serial number and            *
* instrument driver name.                                     *
* The ViChar buffers to pass to the function must be at least *
* of length 256.                                              *
*                                                             *
*	Typical Calling                                       *
*	C:  viStatus = PM100D_findRsrc(handle,&count);        *
*                                                             *
*       Visual Basic                                          *
*	  Function Call                                       *
*	        VB: ViStatus = PM100D_findRsrc(handle,&count) *
***************************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_findRsrc", CallingConvention = CallingConvention.StdCall)]
	public static extern int findRsrc (HandleRef Instrument_Handle, out uint Resource_Count) ;


/**************************************************************
*	This function gets the Resource Name of the connected *
*	Instruments which were found on 'findRsrc' command.  *
*	The availabe instruments are listed using a          *
*	index. The index ranges from 0 to n-1 where n        *
*	is the resource count that was returned by 'findRsrc'*
*	command                                              *
*                                                             *
*	Parameters                                            *
*	Input                                                 *
*	Instrument_Handle	Instrument handle             *
*	Index                   Index of the connected        *
*                               Thorlabs USB/LAN-Instruments  *
*                               Valid Range = 0 to n-1        *
*                       (n = count returnd by 'findRsrc'      *
*                            / input = Resource_Count)        *
*	Output                                                *
*	Resource_Name		Resource Name string          *
*	Return                                                *
* 	(from header file)                                    *
*                                                             *
* Note:                                                       *
* The function returns the Resource names. Resource names     *
* can be used directly as parameter 'Resource_Name' to        *
* init the driver explecitily                                 *
*                                                             *
*	Typical Calling                                       *
*	C:  viStatus = PM100Dsa_getRsrcName(handle,0,Buffer); *
*                                                             *
*       Visual Basic                                          *
*	  Function Call                                       *
*	        VB: ViStatus = PM100D_getRsrcName(handle,0,Adr) *
*                                                             *
*	  'Declare of the ViChar array as Fixed Length String *
*	        VB: Last_Error_Text = Space$(256)             *
***************************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getRsrcName", CallingConvention = CallingConvention.StdCall)]
	public static extern int getRsrcName (HandleRef Instrument_Handle, uint Index, StringBuilder Resource_Name) ;


/*********************************************************
*	This function gets the instrument informations from the *
*	instrument USB or socket ethernet descriptor            *
*                                                           *
*	Parameters                                          *
*	Input                                               *
*	Instrument_Handle	Instrument handle           *
*	Index                   Index of the connected      *
*                               Thorlabs USB/LAN Instr. *
*                               Valid Range = 0 to n-1  *
*                       (n = count returnd by 'findRsrc'*
*                            / input = Indexsource_Count) *
*	Output 	                                            *
* 	Model_Name      Model Name string (e.g. 'PM100A')   *
*	Serial_Number	Serial Number string                *
*	Manufacturer	Manufacturer string (e.g. 'THORLABS')*
*	Device_Available logical state (USB only)           *
* 			                                    *
*	Return                                              *
* 		(from header file)                          *
*       									        *
* Note:                       			                        *
* A client should call 'getRsrcName' before calling the       *
* 'getRsrcInfo' in order to obtain information about          *
* instrument's model name and serial number.                  *
* For USB devices, the 'getRsrcInfo' also gets the            *
* information 'Device Available'. This information is         *
* always VI_TRUE for a LAN device.                            *
*                                                             *
*	Typical Calling                                       *
*	C:  viStatus = PM100Dsa_getRsrcInfo(handle,0,Model_Buffer,*
*					 Serial_Number_Buffer, *
*					 Manufacturer Buffer,  *
*					 &Device_Available);   *
*                                                             *
*       Visual Basic                                          *
*	  Function Call					      *
*	        VB: ViStatus = PM100D_getRsrcInfo(handle, 0,  *
*                                               Model_Number, *
*                                               Serial_number,*
*                                               Manufacturer, *
*                                               Device_Avail) *
*	  'Declare of the ViChar array as Fixed Length String *
*	        VB: Last_Error_Text = Space$(256)             * 
*********************************************************************/
        [DllImport("PM100D_32.dll", EntryPoint = "PM100D_getRsrcInfo", CallingConvention = CallingConvention.StdCall)]
        public static extern int getRsrcInfo (
               HandleRef Instrument_Handle,
               uint Index, 
               StringBuilder Model_Name,
               StringBuilder Serial_Number,
               StringBuilder Manufacturer,
               out ushort Device_Available) ;
         
/**********************************************************
*	This function writes an instrument register with a value.*
*		                                          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Register_ID   Register Identifier                 *
*       Value         Value to write                      *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_writeRegister(handle,5,3);  *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus=PM100D_writeRegister(handle,5,3)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_writeRegister", CallingConvention = CallingConvention.StdCall)]
	public static extern int writeRegister (HandleRef Instrument_Handle, short Register_ID, short Value) ;


/**********************************************************
*	This function reads an instrument register.       *
*		                                          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle  Instrument handle              *
*       Register_ID   Register Identifier                 *
*	                                                  *
*	Output                                            *
*	Value              Value read                     *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_readRegister(handle,5,*rdBuf); *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus=PM100D_readRegister(handle,5,0)  *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_readRegister", CallingConvention = CallingConvention.StdCall)]
	public static extern int readRegister (HandleRef Instrument_Handle, short Register_ID, out short Value) ;



/**********************************************************
*	This function resets all writable registers to    *
*	their default values.                             *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file) 	                          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_presetRegister(handle);     *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = PM100D_presetRegister(handle)  *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_presetRegister", CallingConvention = CallingConvention.StdCall)]
	public static extern int presetRegister (HandleRef Instrument_Handle) ;


/**********************************************************
*	This function sets the instrument date and time.  *
*		                                          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle     Instrument handle           *
*       Year     Year to set                              *
*       Month    Month to set                             *
*       Day      Day to set                               *
*       Hour     Hour to set                              *
*       Minute   Minute to set                            *
*       Second   Second to set                            *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setTime(handle,2006,12,31,9,12,59);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setTime(handle,2006,12,31,9,12,59) *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setTime", CallingConvention = CallingConvention.StdCall)]
	public static extern int setTime (
        HandleRef Instrument_Handle,
        short Year, 
        short Month, 
        short Day, 
        short Hour, 
        short Minute, 
        short Second) ;

/**********************************************************
*	This function retrieves the instrument date and   *
*	time.	                                          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle  Instrument handle              *
*	Output                                            *
*       Year    Year                                      *
*       month   month                                     *
*       day     day                                       *
*       hour    hours                                     *
*       minute  minutes                                   *
*       second  seconds                                   *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getTime(handle,*year,*month,*day,*hour,*minute,*second);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = getTime(Inst_Handle,Year,Month,Day,Hour,Minute,Second) *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getTime", CallingConvention = CallingConvention.StdCall)]
	public static extern int getTime (
		HandleRef Instrument_Handle,
		out short Year, 
		out short Month, 
		out short Day, 
		out short Hour, 
		out short Minute, 
		out short Second) ;

/**********************************************************
*	This function sets the instrument line frequency. *
*		                                          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Line_Frequency Sets the power-line frequency      *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setLineFrequency(handle,50);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setLineFrequency(handle,50)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setLineFrequency", CallingConvention = CallingConvention.StdCall)]
	public static extern int setLineFrequency (HandleRef Instrument_Handle, double Line_Frequency) ;


/**********************************************************
*	This function reads out the instrument line       *
*	frequency.	                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Line_Frequency the power-line frequency           *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getLineFrequency(handle,*line_frequency);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getLineFrequency(handle,lin_freq)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getLineFrequency", CallingConvention = CallingConvention.StdCall)]
	public static extern int getLineFrequency (HandleRef Instrument_Handle, out short Line_Frequency) ;


/**********************************************************
*	This function is for reading the state of the     *
*	battery in the instrument. If no battery is       *
*	present the return value is allways 0.            *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle  Instrument handle              *
*	Output                                            *
*       Voltage    the Voltage of the battery in volt     *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getBatteryVoltage(handle,&Voltage);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getBatteryVoltage(Inst_Handle,voltage) *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getBatteryVoltage", CallingConvention = CallingConvention.StdCall)]
	public static extern int getBatteryVoltage (HandleRef Instrument_Handle, out double Voltage) ;


/**********************************************************
*	This function sets the brightness of the display. *
*		                                          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Brightness   Brightness for the display (0.0...1.0)*
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setDispBrightness(handle,0.2);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setDispBrightness(handle,0.2) *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setDispBrightness", CallingConvention = CallingConvention.StdCall)]
	public static extern int setDispBrightness (HandleRef Instrument_Handle, double Brightness) ;


/**********************************************************
*	This function retrieves the brightness of the     *
*	display.	                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle  Instrument handle              *
*	Output                                            *
*       Brightness    Brightness of the display (0.0...1.0)    *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getDispBrightness(handle,*brightness);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getDispBrightness(handle,brightness)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getDispBrightness", CallingConvention = CallingConvention.StdCall)]
	public static extern int getDispBrightness (HandleRef Instrument_Handle, out double Brightness) ;


/**********************************************************
*	This function sets the contrast of the display.   *
*		                                          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Contrast  Contrast for the display (0.0...1.0)    *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setDispContrast(handle,0.2);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setDispContrast(handle,0.2) *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setDispContrast", CallingConvention = CallingConvention.StdCall)]
	public static extern int setDispContrast (HandleRef Instrument_Handle, double Contrast) ;


/**********************************************************
*	This function retrieves the contrast of the       *
*	display.	                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Contrast    Contrast of the display (0.0...1.0)      *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getDispContrast(handle,*contrast);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getDispContrast(handle,contrast)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getDispContrast", CallingConvention = CallingConvention.StdCall)]
	public static extern int getDispContrast (HandleRef Instrument_Handle, out double Contrast) ;

/**********************************************************
*	This function sets the photodiode measurement     *
*	filter    	                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*        Photodiode_Input_Filter_State                    *
*                      VI_TRUE (use 100Hz low-pass filter)*
*                      VI_FALSE reset to normal operation *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setInputFilterState(handle,0);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setInputFilterState(Instrument_Handle,VI_TRUE)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setInputFilterState", CallingConvention = CallingConvention.StdCall)]
	public static extern int setInputFilterState (HandleRef Instrument_Handle, ushort Photodiode_Input_Filter_State) ;


/**********************************************************
*	This function gets the photodiode measurement     *
*       filter.                                           *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*        Photodiode_Input_Filter_State                    *
*                      VI_TRUE (low-pass filter is on)    *
*                      VI_FALSE normal measurement        *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getInputFilterState(handle,&State);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getInputFilterState(Instrument_Handle,State)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getInputFilterState", CallingConvention = CallingConvention.StdCall)]
	public static extern int getInputFilterState (HandleRef Instrument_Handle, out ushort Photodiode_Input_Filter_State) ;

/**********************************************************
*	This function sets the thermopile accelerator     *
*	state.                                            *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Thermopile_Accelerator_State                      *
*                      VI_TRUE turns accelerator on       *
*                      VI_FALSE turns accelerator off     *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setAccelState(handle,0);    *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setAccelState(Instrument_Handle,VI_TRUE)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setAccelState", CallingConvention = CallingConvention.StdCall)]
	public static extern int setAccelState (HandleRef Instrument_Handle, ushort Thermopile_Accelerator_State) ;

/**********************************************************
*	This function gets the thermopile accelerator     *
*	state.                                            *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*       Thermopile_Accelerator_State                      *
*                      VI_TRUE accelerator is on          *
*                      VI_FALSE accelerator is off        *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getAccelState(handle,0);    *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getAccelState(Instrument_Handle,State)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getAccelState", CallingConvention = CallingConvention.StdCall)]
	public static extern int getAccelState (HandleRef Instrument_Handle, out ushort Thermopile_Accelerator_State) ;


/**********************************************************
*	This function sets the thermopile accelerator     *
*	mode.        	                                  *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Thermopile_Accelerator_Mode                       *
*                      VI_TRUE Tau will be manually set   *
*                      VI_FALSE time constant of the detector*
*			measured automatically       *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setAccelMode(handle,0);     *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = PM100D_setAccelMode(Instrument_Handle,VI_TRUE)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setAccelMode", CallingConvention = CallingConvention.StdCall)]
	public static extern int setAccelMode (HandleRef Instrument_Handle, ushort Thermopile_Accelerator_Mode) ;



/**********************************************************
*	This function gets the thermopile accelerator     *
*	mode.                                             *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*	Thermopile_Accelerator_Mode                       *
*                      VI_TRUE Tau will be manually set   *
*                      VI_FALSE time constant of the detector*
*			measured automatically       *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getAccelMode(handle,0);     *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getAccelMode(Instrument_Handle,State)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getAccelMode", CallingConvention = CallingConvention.StdCall)]
	public static extern int getAccelMode (HandleRef Instrument_Handle, out ushort Thermopile_Accelerator_Mode) ;

/**********************************************************
*	This function sets the accelerator time constant  *
*	of a thermopile sensor.                           *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Thermopile_Accelerator_Tau                        *
*                   				  *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setAccelTau(handle,1);      *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setAccelTau(Instrument_Handle,1)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setAccelTau", CallingConvention = CallingConvention.StdCall)]
	public static extern int setAccelTau (HandleRef Instrument_Handle, double Thermopile_Accelerator_Tau) ;

/**********************************************************
*	This function gets the accelerator time constant  *
*	of a thermopile sensor.                           *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*       Thermopile_Accelerator_Tau                        *
*                   				  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getAccelTau(handle,0,*tau); *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getAccelTau(Instrument_Handle,0,tau)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getAccelTau", CallingConvention = CallingConvention.StdCall)]
	public static extern int getAccelTau (HandleRef Instrument_Handle, short Attribute, out double Thermopile_Accelerator_Tau) ;


/**********************************************************
*	This function sets the sensor type for a          *
*	custom sensor (a sensor that is not automatically *
*	recognized).		                          *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Custom_Sensor_Type  Custom sensor type            *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setInputAdapterType(handle,0);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setInputAdapterType(Instrument_Handle,VI_SENSOR_PYROELECTRIC)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setInputAdapterType", CallingConvention = CallingConvention.StdCall)]
	public static extern int setInputAdapterType (HandleRef Instrument_Handle, short Custom_Sensor_Type) ;


/**********************************************************
*	This function gets the current sensor type.       *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*       Custom_Sensor_Type  Custom sensor type            *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getInputAdapterType(handle,*stype);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getInputAdapterType(Instrument_Handle,Custom_Sensor_Type)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getInputAdapterType", CallingConvention = CallingConvention.StdCall)]
	public static extern int getInputAdapterType (HandleRef Instrument_Handle, out short Custom_Sensor_Type) ;
	


/**********************************************************
*	This function Sets the averaging time             *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Average_Time       average time in seconds)       *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setAvgTime(handle,0.2);     *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setAvgTime(Instrument_Handle,0.2)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setAvgTime", CallingConvention = CallingConvention.StdCall)]
	public static extern int setAvgTime (HandleRef Instrument_Handle, double Average_Time) ;
	

/**********************************************************
*	This function gets the averaging time.	          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*       Average_Time       average time in seconds        *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured average time           *
*   PM_min_ = 1,      Minimum average time                *
*   PM_max_ = 2,      Maximum average time                *
*   PM_def_ = 3,      Default average time                *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getAvgTime(handle,PM_value_,*avgTime);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = getAvgTime(Instrument_Handle,PM_value_,avgTime)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getAvgTime", CallingConvention = CallingConvention.StdCall)]
	public static extern int getAvgTime (HandleRef Instrument_Handle, short Attribute, out double Average_Time) ;


/**********************************************************
*	This function sets how many values are averaged   *
*	upon each parameter query.	                  *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Average_Count       Number of averages            *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setAvgCnt(handle,5);        *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setAvgCnt(Instrument_Handle,5)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setAvgCnt", CallingConvention = CallingConvention.StdCall)]
	public static extern int setAvgCnt (HandleRef Instrument_Handle, short Average_Count) ;


/**********************************************************
*	This function gets  the internal averaging        *
*	count.                                            *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Average_Count       Number of averages            *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getAvgCnt(handle,&Avg_Count);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getAvgCnt(Instrument_Handle,Avg_Count)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getAvgCnt", CallingConvention = CallingConvention.StdCall)]
	public static extern int getAvgCnt (HandleRef Instrument_Handle, out short Average_Count) ;


/**********************************************************
*	This function Sets the value of an attenuator or  *
*	gain factor. Any measurement is multiplied by the *
*	value of this factor.                             *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Attenuation       attenuation                     *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setAttenuation(handle,0.2); *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setAttenuation(Instrument_Handle,0.2)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setAttenuation", CallingConvention = CallingConvention.StdCall)]
	public static extern int setAttenuation (HandleRef Instrument_Handle, double Attenuation) ;
	

/**********************************************************
*	This function gets the  attenuator/gain factor.   *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Attenuation       attenuation                     *
*                                                         *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured attenuation            *
*   PM_min_ = 1,      Minimum value                       *
*   PM_max_ = 2,      Maximum value                       *
*   PM_def_ = 3,      Default value                       *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getAttenuation(handle,PM_value_,*value);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getAttenuation(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getAttenuation", CallingConvention = CallingConvention.StdCall)]
	public static extern int getAttenuation (HandleRef Instrument_Handle, short Attribute, out double Attenuation) ;


/**********************************************************
*	This function starts the automated dark adjustment*
*	process.                                          *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must not be illuminated during this    *
*	function}.                                        *
*       You may check the operation progress by calling   *
*	'getDarkAdjustState('.                            *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_startDarkAdjust(handle);    *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = startDarkAdjust(Instrument_Handle)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_startDarkAdjust", CallingConvention = CallingConvention.StdCall)]
	public static extern int startDarkAdjust (HandleRef Instrument_Handle) ;


/**********************************************************
*	This function cancelles a running dark adjustment *
*	process.                                          *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	This function is no longer necessary if 'clear'   *
*	is not called before beginning a dark adjustment.*
*       You may check the operation progress by calling   *
*	'getDarkAdjustState('.                            *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_cancelDarkAdjust(handle);   *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = cancelDarkAdjust(Instrument_Handle)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_cancelDarkAdjust", CallingConvention = CallingConvention.StdCall)]
	public static extern int cancelDarkAdjust (HandleRef Instrument_Handle) ;


/**********************************************************
*	This function retrieves the state of an achieved  *
*	dark adjustment process.                          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*       State    0 = No dark adjustment is running        *
*                1 = A dark adjustment is currently running*
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getDarkAdjustState(handle,*State);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getDarkAdjustState(Instrument_Handle,State)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getDarkAdjustState", CallingConvention = CallingConvention.StdCall)]
	public static extern int getDarkAdjustState (HandleRef Instrument_Handle, out short State) ;


/**********************************************************
*	This function retrieves the dark adjust value.    *
*	This corresponds usually to the noise level       *
*	of the sensor. After a dark adjust this value     *
*	is subtracted from each measurement.              *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*       Dark_Offset      Dark offset                      *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getDarkOffset(handle,&offset)*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getDarkOffset(Instrument_Handle,offset)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getDarkOffset", CallingConvention = CallingConvention.StdCall)]
	public static extern int getDarkOffset (HandleRef Instrument_Handle, out double Dark_Offset) ;

/**********************************************************
*	This function sets the beam diameter of the       *
*	sensor.	                                          *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Beam_Diameter       Beam diameter in meters       *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The beam diameter is used to calculate the        *
*	power density.                                    *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setBeamDia(handle,0.002);   *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setBeamDia(Instrument_Handle,0.002)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setBeamDia", CallingConvention = CallingConvention.StdCall)]
	public static extern int setBeamDia (HandleRef Instrument_Handle, double Beam_Diameter) ;


/**********************************************************
*	This function gets the beam diameter of the       *
*	sensor.                                           *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	                                                  *
*	Output                                            *
*       Beam_diameter    beam diameter in meters          *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured value                  *
*   PM_min_ = 1,      Minimum beam diameter               *
*   PM_max_ = 2,      Maximum beam diameter               *
*   PM_def_ = 3,      Default beam diameter               *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The beam diameter is used to calculate the        *
*	power density.                                    *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getBeamDia(handle,PM_value_,*value);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getBeamDia(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getBeamDia", CallingConvention = CallingConvention.StdCall)]
	public static extern int getBeamDia (HandleRef Instrument_Handle, short Attribute, out double Beam_Diameter) ;
	

/**********************************************************
*	This function sets the wavelength the sensor.     *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Wavelength          Wavelength in meters          *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The wavelength is used to calculate the           *
*	power density} and to compensate the              *
*	photodiode responsivity.                          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setWavelength(handle,635);  *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setWavelength(Instrument_Handle,635)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setWavelength", CallingConvention = CallingConvention.StdCall)]
	public static extern int setWavelength (HandleRef Instrument_Handle, double Wavelength) ;

/**********************************************************
*	This function gets the wavelength the sensor.     *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Wavelength          Wavelength in meters          *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured value                  *
*   PM_min_ = 1,      Minimum beam diameter               *
*   PM_max_ = 2,      Maximum beam diameter               *
*   PM_def_ = 3,      Default beam diameter               *
*                                                         *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The wavelength is used to calculate the           *
*	power density} and to compensate the              *
*	photodiode responsivity.                          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getWavelength(handle,PM_value_,*value);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getWavelength(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getWavelength", CallingConvention = CallingConvention.StdCall)]
	public static extern int getWavelength (HandleRef Instrument_Handle, short Attribute, out double Wavelength) ;

/**********************************************************
*	This function sets sensor photodiode              *
*	the responsivity.                                 *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Response            Sensor responsivity in A/W    *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.           *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setPhotodiodeResponsivity(handle,0.5);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setPhotodiodeResponsivity(Instrument_Handle,0.5)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setPhotodiodeResponsivity", CallingConvention = CallingConvention.StdCall)]
	public static extern int setPhotodiodeResponsivity (HandleRef Instrument_Handle, double Response) ;


/**********************************************************
*	This function gets sensor photodiode              *
*	the responsivity.                                 *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Responsivity         sensor responsivity in A/W   *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured value                  *
*   PM_min_ = 1,      Minimum value                       *
*   PM_max_ = 2,      Maximum value                       *
*   PM_def_ = 3,      Default value                       *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.           *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getPhotodiodeResponsivity(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getPhotodiodeResponsivity(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getPhotodiodeResponsivity", CallingConvention = CallingConvention.StdCall)]
	public static extern int getPhotodiodeResponsivity (HandleRef Instrument_Handle, short Attribute, out double Responsivity) ;


/**********************************************************
*	This function sets the thermopile sensor          *
*	responsivity.                                     *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Response            Sensor responsivity in V/W    *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a thermopile sensor.           *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setThermopileResponsivity(handle,0.5);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setThermopileResponsivity(Instrument_Handle,0.5)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setThermopileResponsivity", CallingConvention = CallingConvention.StdCall)]
	public static extern int setThermopileResponsivity (HandleRef Instrument_Handle, double Response) ;


/**********************************************************
*	This function gets the thermopile sensor          *
*	responsivity.                                     *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Responsivity         sensor responsivity in V/W   *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured value                  *
*   PM_min_ = 1,      Minimum value                       *
*   PM_max_ = 2,      Maximum value                       *
*   PM_def_ = 3,      Default value                       *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a thermopile sensor.           *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getThermopileResponsivity(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getThermopileResponsivity(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getThermopileResponsivity", CallingConvention = CallingConvention.StdCall)]
	public static extern int getThermopileResponsivity (HandleRef Instrument_Handle, short Attribute, out double Responsivity) ;


/**********************************************************
*	This function sets the pyrosensor responsivity.   *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Response            Sensor responsivity in V/W    *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a pyrosensor.                  *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setPyrosensorResponsivity(handle,0.5);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setPyrosensorResponsivity(Instrument_Handle,0.5)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setPyrosensorResponsivity", CallingConvention = CallingConvention.StdCall)]
	public static extern int setPyrosensorResponsivity (HandleRef Instrument_Handle, double Response) ;


/**********************************************************
*	This function gets the pyrosensor responsivity.   *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Responsivity         sensor responsivity in V/W   *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured value                  *
*   PM_min_ = 1,      Minimum value                       *
*   PM_max_ = 2,      Maximum value                       *
*   PM_def_ = 3,      Default value                       *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a pyrosensor.                  *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getPyrosensorResponsivity(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getPyrosensorResponsivity(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getPyrosensorResponsivity", CallingConvention = CallingConvention.StdCall)]
	public static extern int getPyrosensorResponsivity (HandleRef Instrument_Handle, short Attribute, out double Responsivity) ;


/**********************************************************
*	This function sets the Autorange mode for current *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Current_Autorange_Mode                            *
*                                                         *
*                      VI_TRUE (use Autorange)            *
*                      VI_FALSE (don't use Autorange)     *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.           * 
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setCurrentAutoRange(handle,0);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = setCurrentAutoRange(Inst_Handle,VI_TRUE)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setCurrentAutoRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int setCurrentAutoRange (HandleRef Instrument_Handle, ushort Current_Autorange_Mode) ;


/**********************************************************
*	This function gets the Autorange mode for current *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Current_Autorange_Mode                            *
*                                                         *
*                      VI_TRUE (use Autorange)            *
*                      VI_FALSE (don't use Autorange)     *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getCurrentAutorange(handle,VI_TRUE);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getCurrentAutorange(Inst_Handle,Current_Autorange_Mode)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getCurrentAutorange", CallingConvention = CallingConvention.StdCall)]
	public static extern int getCurrentAutorange (HandleRef Instrument_Handle, out ushort Current_Autorange_Mode) ;


/**********************************************************
*	This function sets Manual Range configuration     *
*						  *
*	Note:* Current range is amplitude of signal. *
*		Not maximum range.        	          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Current_to_Measure  Current range to measure      *
*                                                         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setCurrentRange(handle,1);  *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setCurrentRange(Instrument_Handle,1) *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setCurrentRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int setCurrentRange (HandleRef Instrument_Handle, double Current_to_Measure) ;


/**********************************************************
*	This function gets the range configuration        *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Current_Value       Range configuration           *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured current                *
*   PM_min_ = 1,      Minimum current range               *
*   PM_max_ = 2,      Maximum current range               *
*   PM_def_ = 3,      Default current range               *
*                                                         *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getCurrentRange(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getCurrentRange(Instrument_Handle,PM_value_,value) *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getCurrentRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int getCurrentRange (HandleRef Instrument_Handle, short Attribute, out double Current_Value) ;


/**********************************************************
*	This function sets the current reference value.   *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Current_Reference_Value                           *
*                                                         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setCurrentRef(handle,1);    *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setCurrentRef(Instrument_Handle,1)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setCurrentRef", CallingConvention = CallingConvention.StdCall)]
	public static extern int setCurrentRef (HandleRef Instrument_Handle, double Current_Reference_Value) ;


/**********************************************************
*	This function gets the current reference value.   *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Current_Reference_Value                           *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured current                *
*   PM_min_ = 1,      Minimum current range               *
*   PM_max_ = 2,      Maximum current range               *
*   PM_def_ = 3,      Default current range               *
*                                                         *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getCurrentRef(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getCurrentRef(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getCurrentRef", CallingConvention = CallingConvention.StdCall)]
	public static extern int getCurrentRef (HandleRef Instrument_Handle, short Attribute, out double Current_Reference_Value) ;


/**********************************************************
*	This function sets the current reference mode.    *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Current_Reference_State                           *
*                                                         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100Dsa_setCurrentRefState(handle,1);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setCurrentRefState(Instrument_Handle,VI_TRUE)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setCurrentRefState", CallingConvention = CallingConvention.StdCall)]
	public static extern int setCurrentRefState (HandleRef Instrument_Handle, ushort Current_Reference_State) ;


/**********************************************************
*	This function gets the current reference mode.    *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Current_Reference_State                           *
*                                                         *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getCurrentRefState(handle,VI_TRUE);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getCurrentRefState(Instrument_Handle,Current_Reference_State)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getCurrentRefState", CallingConvention = CallingConvention.StdCall)]
	public static extern int getCurrentRefState (HandleRef Instrument_Handle, out ushort Current_Reference_State) ;

/**********************************************************
*	This function sets manually the energy range.     *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Energy_to_Measure                                 *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a pyrosensor.          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setEnergyRange(handle,1);   *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setEnergyRange(Instrument_Handle,1)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setEnergyRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int setEnergyRange (HandleRef Instrument_Handle, double Energy_to_Measure) ;

/**********************************************************
*	This function gets the energy range.              *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*        Energy_Value       Range configuration           *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured energy                 *
*   PM_min_ = 1,      Minimum energy range                *
*   PM_max_ = 2,      Maximum energy range                *
*   PM_def_ = 3,      Default energy range                *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a pyrosensor.          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getEnergyRange(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getEnergyRange(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getEnergyRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int getEnergyRange (HandleRef Instrument_Handle, short Attribute, out double Energy_Value) ;

/**********************************************************
*	This function sets the energy reference value.    *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Energy_Reference_Value                            *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a pyrosensor.          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setEnergyRef(handle,1);     *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = PM100D_setEnergyRef(Instrument_Handle,1)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setEnergyRef", CallingConvention = CallingConvention.StdCall)]
	public static extern int setEnergyRef (HandleRef Instrument_Handle, double Energy_Reference_Value) ;

/**********************************************************
*	This function gets the energy reference value.    *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Energy_Reference_Value                            *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured energy                 *
*   PM_min_ = 1,      Minimum energy range                *
*   PM_max_ = 2,      Maximum energy range                *
*   PM_def_ = 3,      Default energy range                *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a pyrosensor.          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getEnergyRef(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getEnergyRef(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getEnergyRef", CallingConvention = CallingConvention.StdCall)]
	public static extern int getEnergyRef (HandleRef Instrument_Handle, short Attribute, out double Energy_Reference_Value) ;

/**********************************************************
*	This function sets the energy reference mode.     *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Energy_Reference_State                            *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a pyrosensor.          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setEnergyRefState(handle,1);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setEnergyRefState(Instrument_handle,VI_TRUE)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setEnergyRefState", CallingConvention = CallingConvention.StdCall)]
	public static extern int setEnergyRefState (HandleRef Instrument_Handle, ushort Energy_Reference_State) ;

/**********************************************************
*	This function gets the energy reference mode.     *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Energy_Reference_State                            *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a pyrosensor.          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getEnergyRefState(handle,VI_TRUE);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getEnergyRefState(Instrument_handle,Energy_Reference_State)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getEnergyRefState", CallingConvention = CallingConvention.StdCall)]
	public static extern int getEnergyRefState (HandleRef Instrument_Handle, out ushort Energy_Reference_State) ;


/**********************************************************
*	This function gets the frequency Range of sensor. *
*	In this version this function is used           *
*	to qualify a sensor.                              *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Lower_Frequency    lower frequency in Hz          *
*       Upper_Frequency    upper frequency in Hz          *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus=PM100D_getFreqRange(handle,&lower_frequency,&upper_frequency);*
*	                                                  *
*  Visual Basic                                      	  *
*	Function Call                     		  *
* 	  VB: ViStatus=getFreqRange(handle,lower,upper)   * 
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getFreqRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int getFreqRange (HandleRef Instrument_Handle, out double Lower_Frequency, out double Upper_Frequency) ;


/**********************************************************
*	This function sets the Autorange mode for power   *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Power_Autorange_Mode                              *
*                                                         *
*                      VI_TRUE (use Autorange)            *
*                      VI_FALSE (don't use Autorange)     *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.    *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setPowerAutoRange(handle,1);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setPowerAutoRange(Instrument_Handle,VI_TRUE)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setPowerAutoRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int setPowerAutoRange (HandleRef Instrument_Handle, ushort Power_Autorange_Mode) ;


/**********************************************************
*	This function gets the Autorange mode for power   *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Power_Autorange_Mode                              *
*                                                         *
*                      VI_TRUE (use Autorange)            *
*                      VI_FALSE (don't use Autorange)     *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.    *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getPowerAutorange(handle,&mode);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getPowerAutorange(Instrument_Handle,Power_Autorange_Mode)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getPowerAutorange", CallingConvention = CallingConvention.StdCall)]
	public static extern int getPowerAutorange (HandleRef Instrument_Handle, out ushort Power_Autorange_Mode) ;



/**********************************************************
*	This function sets Manual Range configuration     *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Power_to_Measure   Maximum power to be measured   *
*                                                         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setPowerRange(handle,1);    *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setPowerRange(Instrument_Handle,1) *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setPowerRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int setPowerRange (HandleRef Instrument_Handle, double Power_to_Measure) ;

/**********************************************************
*	This function gets the  range configuration .     *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Power_Value       Range configuration             *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured power                  *
*   PM_min_ = 1,      Minimum power range                *
*   PM_max_ = 2,      Maximum power range                *
*   PM_def_ = 3,      Default power range                *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getPowerRange(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getPowerRange(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getPowerRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int getPowerRange (HandleRef Instrument_Handle, short Attribute, out double Power_Value) ;

/**********************************************************
*	This function sets the power reference value.     *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Power_Reference_Value                             *
*                                                         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setPowerRef(handle,1.0 );   *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setPowerRef(Instrument_Handle,1.0)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setPowerRef", CallingConvention = CallingConvention.StdCall)]
	public static extern int setPowerRef (HandleRef Instrument_Handle, double Power_Reference_Value) ;

/**********************************************************
*	This function gets the power reference value.     *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Power_Reference_Value                             *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured power                  *
*   PM_min_ = 1,      Minimum power range                *
*   PM_max_ = 2,      Maximum power range                *
*   PM_def_ = 3,      Default power range                *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getPowerRef(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getPowerRef(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getPowerRef", CallingConvention = CallingConvention.StdCall)]
	public static extern int getPowerRef (HandleRef Instrument_Handle, short Attribute, out double Power_Reference_Value) ;

/**********************************************************
*	This function sets the power reference mode.      *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Power_Reference_State                             *
*                                                         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setPowerRefState(handle,1); *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setPowerRefState(Instrument_Handle,VI_TRUE)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setPowerRefState", CallingConvention = CallingConvention.StdCall)]
	public static extern int setPowerRefState (HandleRef Instrument_Handle, ushort Power_Reference_State) ;

/**********************************************************
*	This function gets the power reference mode.      *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Power_Reference_State                             *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getPowerRefState(handle,VI_TRUE);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getPowerRefState(Instrument_Handle,Power_Reference_State)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getPowerRefState", CallingConvention = CallingConvention.StdCall)]
	public static extern int getPowerRefState (HandleRef Instrument_Handle, out ushort Power_Reference_State) ;


/**********************************************************
*	This function sets the power unit.                *
*						  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Power_Unit          Unit Constant                 *
*                                                         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setPowerUnit(handle,0);     *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = PM100D_setPowerUnit(handle,0)*

***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setPowerUnit", CallingConvention = CallingConvention.StdCall)]
	public static extern int setPowerUnit (HandleRef Instrument_Handle, short Power_Unit) ;


/**********************************************************
*	This function gets the power unit.                *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Power_Unit          Unit Constant                 *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a photodiode sensor.   *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getPowerUnit(handle,&unit); *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getPowerUnit(Instrument_Handle,Power_Unit)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getPowerUnit", CallingConvention = CallingConvention.StdCall)]
	public static extern int getPowerUnit (HandleRef Instrument_Handle, out short Power_Unit) ;

/**********************************************************
*	This function sets the Autorange mode for voltage *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Voltage_Autorange_Mode                            *
*                                                         *
*                      VI_TRUE (use Autorange)            *
*                      VI_FALSE (don't use Autorange)     *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a thermopile sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setVoltageAutoRange(handle,VI_TRUE);                     *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setVoltageAutoRange(Instrument_Handle,VI_TRUE)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setVoltageAutoRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int setVoltageAutoRange (HandleRef Instrument_Handle, ushort Voltage_Autorange_Mode) ;

/**********************************************************
*	This function gets the Autorange mode for voltage *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Voltage_Autorange_Mode                            *
*                                                         *
*                      VI_TRUE (use Autorange)            *
*                      VI_FALSE (don't use Autorange)     *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a thermopile sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getVoltageAutorange(handle,*mode);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getVoltageAutorange(Instrument_Handle,Voltage_Autorange_Mode)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getVoltageAutorange", CallingConvention = CallingConvention.StdCall)]
	public static extern int getVoltageAutorange (HandleRef Instrument_Handle, out ushort Voltage_Autorange_Mode) ;


/**********************************************************
*	This function sets Manual Range configuration     *
*						  *
*	Note: Voltage range is amplitude of signal.   	  *
*	      Not maximum range.                          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Voltage_to_Measure  Voltage range             	  *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a thermopile sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setVoltageRange(handle,1);  *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setVoltageRange(Instrument_Handle,1)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setVoltageRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int setVoltageRange (HandleRef Instrument_Handle, double Voltage_to_Measure) ;

/**********************************************************
*	This function gets the range configuration.       *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Voltage_Value                                     *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured voltage                *
*   PM_min_ = 1,      Minimum voltage range               *
*   PM_max_ = 2,      Maximum voltage range               *
*   PM_def_ = 3,      Default voltage range               *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a thermopile sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getVoltageRange(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getVoltageRange(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getVoltageRange", CallingConvention = CallingConvention.StdCall)]
	public static extern int getVoltageRange (HandleRef Instrument_Handle, short Attribute, out double Voltage_Value) ;

/**********************************************************
*	This function sets the voltage reference value.   *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Voltage_Reference_Value                           *
*                                                         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a thermopile sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setVoltageRef(handle,1.0);  *
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setVoltageRef(Instrument_Handle,1.0)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setVoltageRef", CallingConvention = CallingConvention.StdCall)]
	public static extern int setVoltageRef (HandleRef Instrument_Handle, double Voltage_Reference_Value) ;

/**********************************************************
*	This function gets the voltage reference value.   *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Voltage_Reference_Value                           *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured voltage                *
*   PM_min_ = 1,      Minimum voltage range               *
*   PM_max_ = 2,      Maximum voltage range               *
*   PM_def_ = 3,      Default voltage range               *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a thermopile sensor.   *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getVoltageRef(handle,PM_value_,*value);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getVoltageRef(Instrument_Handle,PM_value_,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getVoltageRef", CallingConvention = CallingConvention.StdCall)]
	public static extern int getVoltageRef (HandleRef Instrument_Handle, short Attribute, out double Voltage_Reference_Value) ;

/**********************************************************
*	This function sets the voltage reference mode.    *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Voltage_Reference_State                           *
*                                                         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a pyrosensor.          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setVoltageRefState(handle,1);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setVoltageRefState(Inst_handle,VI_TRUE)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setVoltageRefState", CallingConvention = CallingConvention.StdCall)]
	public static extern int setVoltageRefState (HandleRef Instrument_Handle, ushort Voltage_Reference_State) ;

/**********************************************************
*	This function gets the voltage reference mode.    *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Voltage_Reference_State                           *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The device must be a pyrosensor.          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getVoltageRefState(handle,VI_TRUE);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getVoltageRefState(Instrument_handle,Voltage_Reference_State)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getVoltageRefState", CallingConvention = CallingConvention.StdCall)]
	public static extern int getVoltageRefState (HandleRef Instrument_Handle, out ushort Voltage_Reference_State) ;

/**********************************************************
*	This function sets the peak detector threshold.   *
*						          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Peak_Detector_Threshold   Threshold for noise     *
*       data [V]                                          *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The peak detector threshold is only relevant      *
*	for the pyroelectric detectors. Since it          *
*	cannot be ensured that the detector amplifier     *
*	has no offset.  If it does have an offset         *
*	any noise data will be added up which             *
*	leads to wrong peaks in the sense of the          *
*	maximum pulse power.                              *
*	By defining a threshold. This threshold must      *
*	be the absolute value of the noise.               *
*	                                                  *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setPeakThreshold(handle,0.02);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setPeakThreshold(Instrument_Handle,0.02)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setPeakThreshold", CallingConvention = CallingConvention.StdCall)]
	public static extern int setPeakThreshold (HandleRef Instrument_Handle, double Peak_Detector_Threshold) ;


/**********************************************************
*	This function gets the peak detector threshold.   *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       Peak_Detector_Threshold   Peak detector threshold *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured value                  *
*   PM_min_ = 1,      Minimum value                       *
*   PM_max_ = 2,      Maximum value                       *
*   PM_def_ = 3,      Default value                       *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The peak detector threshold is only relevant      *
*	for the pyroelectric detectors. Since it          *
*	cannot be ensured that the detector amplifier     *
*	has no offset.  If it does have an offset         *
*	any noise data will be added up which             *
*	leads to wrong peaks in the sense of the          *
*	maximum pulse power.                              *
*	By defining a threshold. This threshold must      *
*	be the absolute value of the noise.               *
*	                                                  *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getPeakThreshold(handle,PM_value_,*peakDtctThshld);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getPeakThreshold(Instrument_Handle,PM_value_,peakDtctThshld)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getPeakThreshold", CallingConvention = CallingConvention.StdCall)]
	public static extern int getPeakThreshold (HandleRef Instrument_Handle, short Attribute, out double Peak_Detector_Threshold) ;


/**********************************************************
*	This function sets the external NTC parameters.   *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       R0_Coefficient                                    *
*	Beta_Coefficient                                  *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The external NTC parameters are used to           *
*	calculate the temperature of the external         *
*	NTC.                                              *
*   	T0 = 25                                           *
*	RT = R0*exp( Beta*(1/(T0+273.15) - 1/(T+273.15)) )*
*	T = 1/( 1/(T0+273.15) + 1/Beta*ln(RT/R0) ) - 273.15*
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setExtNtcParameter(handle,5000,4570);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = setExtNtcParameter(Instrument_Handle,5000,4570)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setExtNtcParameter", CallingConvention = CallingConvention.StdCall)]
	public static extern int setExtNtcParameter (HandleRef Instrument_Handle, double R0_Coefficient, double Beta_Coefficient) ;


/**********************************************************
*	This function gets the external NTC parameters.   *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*                                                         *
*	Output                                            *
*       R0_Coefficient    external NTC coefficient      *
*	Beta_Coefficient  external NTC coefficient        *
*                                                         *
*                                                         *
*   Attribute values for 'Attribute' parameter            *
*   PM_value_ = 0,    The measured value                  *
*   PM_min_ = 1,      Minimum value                       *
*   PM_max_ = 2,      Maximum value                       *
*   PM_def_ = 3,      Default value                       *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The external NTC parameters are used to           *
*	calculate the temperature of the external         *
*	NTC.                                              *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getExtNtcParameter(handle,PM_value_,*r0Coef,*betaCoef);*
*                                                         *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getExtNtcParameter(Instrument_Handle,PM_value_,r0Coef,betaCoef)*
**********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getExtNtcParameter", CallingConvention = CallingConvention.StdCall)]
	public static extern int getExtNtcParameter (HandleRef Instrument_Handle, short Attribute, out double R0_Coefficient, out double Beta_Coefficient) ;


/**********************************************************
*	This function is for reading the current          *
*	measurement.                                      *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Current    the current in amps                    *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measCurrent(handle,&Current);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measCurrent(Instrument_Handle,Current)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measCurrent", CallingConvention = CallingConvention.StdCall)]
	public static extern int measCurrent (HandleRef Instrument_Handle, out double Current) ;

/**********************************************************
*	This function is for reading the voltage          *
*	measurement.                                      *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Voltage    the voltage in volts                   *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measVoltage(handle,&Voltage);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measVoltage(Instrument_Handle,Voltage)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measVoltage", CallingConvention = CallingConvention.StdCall)]
	public static extern int measVoltage (HandleRef Instrument_Handle, out double Voltage) ;

/**********************************************************
*	This function is for reading the power            *
*	measurement.                                      *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Power      the power in watts                     *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measPower(handle,&Power);   *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measPower(Instrument_Handle,Power)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measPower", CallingConvention = CallingConvention.StdCall)]
	public static extern int measPower (HandleRef Instrument_Handle, out double Power) ;

/**********************************************************
*	This function is for reading the energy           *
* 	measurement.                                      *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Energy     the energy in joules                   *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measEnergy(handle,&Energy); *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measEnergy(Instrument_Handle,Energy)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measEnergy", CallingConvention = CallingConvention.StdCall)]
	public static extern int measEnergy (HandleRef Instrument_Handle, out double Energy) ;

/**********************************************************
*	This function is for reading the power            *
*	density measurement.                              *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Power_Density    the power in watts per sq. m     *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The beam diameter and the wavelength need to be*
*	set in order to obtain reliable data.             *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measPowerDens(handle,&cPowerD);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measPowerDens(Instrument_Handle,Power_Density)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measPowerDens", CallingConvention = CallingConvention.StdCall)]
	public static extern int measPowerDens (HandleRef Instrument_Handle, out double Power_Density) ;

/**********************************************************
*	This function is for reading the energy density   *
* 	measurement.		                          *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Energy_Density   the energy density in joules per sq. m      *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measEnergyDens(handle,&Energy_Density);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measEnergyDens(Instrument_Handle,Energy_Density)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measEnergyDens", CallingConvention = CallingConvention.StdCall)]
	public static extern int measEnergyDens (HandleRef Instrument_Handle, out double Energy_Density) ;

/**********************************************************
*	This function is for reading the frequency        *
*	measurement.                                      *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Frequency    the frequency in Hz                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measFreq(handle,&Frequency);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measFreq(Instrument_Handle,Frequency)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measFreq", CallingConvention = CallingConvention.StdCall)]
	public static extern int measFreq (HandleRef Instrument_Handle, out double Frequency) ;

/**********************************************************
*	This function is for reading the voltage          *
*	on analog input 'Aux I/O 0'                       *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Voltage    the voltage in V                       *
*	Return                                            *
* 	(from header file)                                *
*	Note                                              *
*	Please note that only a ajustable analog          *
*	input is provided on the PM100. Any measurement   *
*	not connected will result in measurements         *
*	with undefined values!                            *
*	                                                  *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measAuxAD0(handle,&Voltage);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measAuxAD0(Instrument_Handle,Voltage)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measAuxAD0", CallingConvention = CallingConvention.StdCall)]
	public static extern int measAuxAD0 (HandleRef Instrument_Handle, out double Voltage) ;

/**********************************************************
*	This function is for reading the voltage          *
*	on analog input 'Aux I/O 1'                       *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Voltage    the voltage in V                       *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	Please note that only a ajustable analog          *
*	input is provided on the PM100.* Any measurement   *
*	not connected will result in measurements         *
*	with undefined values!                            *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus=PM100D_measAuxAD1(handle,&Voltage);  *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measAuxAD1(Instrument_Handle,Voltage)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measAuxAD1", CallingConvention = CallingConvention.StdCall)]
	public static extern int measAuxAD1 (HandleRef Instrument_Handle, out double Voltage) ;

/**********************************************************
*	This function is for reading the environment      *
*	humidity on the sensor.                           *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Humidity		                          *
*	Return                                            *
* 	(from header file)                                *
*	                                                  *
*	Note                                              *
*	This measurement is only performed if an          *
*	adapter is connected containing humity and        *
*	a temperature sensor.                             *
*	                                                  *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measEmmHumidity(handle,&Humidity);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measEmmHumidity(Instrument_Handle,Humidity)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measEmmHumidity", CallingConvention = CallingConvention.StdCall)]
	public static extern int measEmmHumidity (HandleRef Instrument_Handle, out double Humidity) ;

/**********************************************************
*	This function is for reading the environment      *
*	emperature on the sensor.                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Temperature  temperature in celcius                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	This measurement is only performed if an          *
*	adapter is connected containing humity and        *
*	temperature sensor.                               *
*	                                                  *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measEmmTemperature(handle,&Temperature);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measEmmTemperature(Instrument_Handle,Temperature)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measEmmTemperature", CallingConvention = CallingConvention.StdCall)]
	public static extern int measEmmTemperature (HandleRef Instrument_Handle, out double Temperature) ;

/**********************************************************
*	This function is for reading the temperature      *
*	of a supplementary ntc connected to the           *
*	environment sensor input.                         *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Temperature  temperature in celcius                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measExtNtcTemperature(handle,&Temperature);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	     VB: ViStatus = measExtNtcTemperature(Instrument_Handle,Temperature)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measExtNtcTemperature", CallingConvention = CallingConvention.StdCall)]
	public static extern int measExtNtcTemperature (HandleRef Instrument_Handle, out double Temperature) ;

/**********************************************************
*	This function is for reading the resistance       *
*	of a supplementary ntc connected to the           *
*	environment sensor input.                         *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Resistance    resistance in ohms                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_measExtNtcResistance(handle,&Resistance);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = measExtNtcResistance(Instrument_Handle,Resistance)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_measExtNtcResistance", CallingConvention = CallingConvention.StdCall)]
	public static extern int measExtNtcResistance (HandleRef Instrument_Handle, out double Resistance) ;


/**********************************************************
*	This function sets each I/O pin to be input or    *
*	output.	                                          *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	IO_0   (0 = port is output, 1 = port is input)    *
*	IO_1   (0 = port is output, 1 = port is input)    *
*	IO_2   (0 = port is output, 1 = port is input)    *
*	IO_3   (0 = port is output, 1 = port is input)    *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	All digital I/O ports (except Analog I/O) are     *
*	initially set as inputs.                          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setDigIoDirection(handle,0,0,1,1);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = setDigIoDirection(Instrument_Handle,0,0,1,1)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setDigIoDirection", CallingConvention = CallingConvention.StdCall)]
	public static extern int setDigIoDirection (
		HandleRef Instrument_Handle,
		ushort IO_0, 
		ushort IO_1, 
		ushort IO_2, 
		ushort IO_3) ;

/**********************************************************
*	This function reads the direction of the **input* or   *
*	*output** of the sensor ports.*
*                                                         *
*	themselves.                                       *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle  Instrument handle              *
*	Output                                            *
*	IO_0   (0 = port is output, 1 = port is input)    *
*	IO_1   (0 = port is output, 1 = port is input)    *
*	IO_2   (0 = port is output, 1 = port is input)    *
*	IO_3   (0 = port is output, 1 = port is input)    *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	All digital I/O ports (except Analog I/O) are     *
*	initially set as inputs.                          *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getDigIoDirection(handle,*io0,*io1,*io2,*io3);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = getDigIoDirection(handle,io_0,io_1,io_2,io_3)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getDigIoDirection", CallingConvention = CallingConvention.StdCall)]
	public static extern int getDigIoDirection (
		HandleRef Instrument_Handle,
		out ushort IO_0, 
		out ushort IO_1, 
		out ushort IO_2, 
		out ushort IO_3) ;

/**********************************************************
*	This function set the signal of the output ports  *
*	on the sensor.	                                  *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	IO_0   (0 = port is low, 1 = port is high)        *
*	IO_1   (0 = port is low, 1 = port is high)        *
*	IO_2   (0 = port is low, 1 = port is high)        *
*	IO_3   (0 = port is low, 1 = port is high)        *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	All digital I/O ports (except Analog I/O) are     *
*	initially low outputs.                            *
*	If the port is configured as an input, then       *
*	setDigIoOutput has no effect on that port.        *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setDigIoOutput(handle,0,0,1,1);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = setDigIoOutput(Instrument_Handle,0,0,1,1)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setDigIoOutput", CallingConvention = CallingConvention.StdCall)]
	public static extern int setDigIoOutput (
		HandleRef Instrument_Handle,
		ushort IO_0, 
		ushort IO_1, 
		ushort IO_2, 
		ushort IO_3) ;

/**********************************************************
*	This function reads the signal of the output ports*
*	on the sensor.                                    *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle  Instrument handle              *
*	Output                                            *
*	IO_0   (0 = port is low, 1 = port is high)        *
*	IO_1   (0 = port is low, 1 = port is high)        *
*	IO_2   (0 = port is low, 1 = port is high)        *
*	IO_3   (0 = port is low, 1 = port is high)        *
*                                                         *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getDigIoOutput(handle,*st0,*st1,*st2,*st3);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = getDigIoOutput(Instrument_Handle,st0,st1,st2,st3)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getDigIoOutput", CallingConvention = CallingConvention.StdCall)]
	public static extern int getDigIoOutput (
		HandleRef Instrument_Handle,
		out ushort IO_0, 
		out ushort IO_1, 
		out ushort IO_2, 
		out ushort IO_3) ;

/**********************************************************
*	This function reads all IO ports on the device.   *
*	Output ports are read back from "shadow" status   *
*	registers.                                        *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*	IO_0   (0 = port is low, 1 = port is high)        *
*	IO_1   (0 = port is low, 1 = port is high)        *
*	IO_2   (0 = port is low, 1 = port is high)        *
*	IO_3   (0 = port is low, 1 = port is high)        *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	All Digital I/O ports excluding Analog I/O.       *
*	Ports configured as outputs (default) are read    *
*	back from "shadow" status registers.              *
*	See: getDigIoOut}.                                *
*	                                                  *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getDigIoPort(handle,*io0,*io1,*io2,*io3);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = getDigIoPort(Instrument_Handle,io0,io1,io2,io3)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getDigIoPort", CallingConvention = CallingConvention.StdCall)]
	public static extern int getDigIoPort (
		HandleRef Instrument_Handle,
		out ushort IO_0, 
		out ushort IO_1, 
		out ushort IO_2, 
		out ushort IO_3) ;

/**********************************************************
*	This function queries the instrument error       *
*	queue for current error codes. This function      *
*	function retrieves and clears one error from      *
*	the error queue at a time. Call this function     *
*	repeatedly until no errors remain and 0 is        *
*	returned in Error_Number. The maximum string      *
*	length of a message is 255 characters + 1         *
*	termination                                       *
*	                                                  *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Error_Number    Instrument error code             *
*       Error_Message   Error description                 *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The Error_Message buffer must have the length     *
*	at least 256 bytes                                *
*	                                                  *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_errorQuery(handle,&num,Message);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = errorQuery(Instrument_Handle,Error_Number,Error_Message)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_errorQuery", CallingConvention = CallingConvention.StdCall)]
	public static extern int errorQuery (HandleRef Instrument_Handle, out int Error_Number, StringBuilder Error_Message) ;


/**********************************************************
*	This function resets the instrument to a well-    *
*	defined state.                                    *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	                                                  *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_reset(handle);              *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = reset(Instrument_Handle)   *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_reset", CallingConvention = CallingConvention.StdCall)]
	public static extern int reset (HandleRef Instrument_Handle) ;


/**********************************************************
*	This function Performs a self-test of the         *
*	instrument.                                       *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Self_Test_Result  Result code                     *
*       Description  Description of the self-test result  *
*                                                         *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	Upon successful completion, the instrument        *
*	will return 'PM_TEST_ = 0 to the Self_Test_Result  *
*	argument. Whereas, if the self-test fails, the     *
*	instrument   generates the                        *
*	'TEST_FAILED_ = -1062467583 warning with tells    *
*	'Self-test failed'                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_selfTest(handle,&code,Message);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	        VB: ViStatus = selfTest(Instrument_Handle,Code*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_selfTest", CallingConvention = CallingConvention.StdCall)]
	public static extern int selfTest (HandleRef Instrument_Handle, out short Self_Test_Result, StringBuilder Description) ;


/**********************************************************
*	This function queries the instrument driver and   *
*	device firmware revision.                         *
*						          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Instrument_Driver_Revision                        *
*       Firmware_Revision                                 *
*                                                         *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_revisionQuery(handle,Instr_Drv_Rev,Firmware_Revision);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	     VB: ViStatus = revisionQuery(Inst_Handle,Instr_Drv_Rev,Firm_Rev)*
*        	                                          *
*Note                                                     *
*The character arrays Firmware_Revision and              *
*          Instrument_Driver_Revision must be at least 256*
*          bytes long                                     *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_revisionQuery", CallingConvention = CallingConvention.StdCall)]
	public static extern int revisionQuery (HandleRef Instrument_Handle, StringBuilder Instrument_Driver_Revision, StringBuilder Firmware_Revision) ;


/**********************************************************
*	This function returns the Id string of the        *
*  instrument.                                            *
*						          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Manufacturer_Name  ID string of the instrument    *
*       Device_Name  ID string of the device              *
*       Serial_Number  ID string of the instrument        *
*       Firmware_Revision  ID string of device's firmware*
*                                                         *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The data buffers Device_Name and                  *
*	Serial_Number must be char arrays which are       *
*	large enough. (e.g. ViChar Manufacturer_Name[256];*
*	                   ViChar Device_Name[256];       *
*	                   ViChar Serial_Number[256];     *
*	                                                  *
*	(at least 256 bytes).                             *
*	                                                  *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_identificationQuery(handle,Manfacturer_Name,Device_Name,Serial_Number,Firmware_Rev);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = identificationQuery(Inst_Handle,Man_Name,Device_Name,Serial_Number,Firm_Rev)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_identificationQuery", CallingConvention = CallingConvention.StdCall)]
	public static extern int identificationQuery (HandleRef Instrument_Handle, StringBuilder Manufacturer_Name, StringBuilder Device_Name, StringBuilder Serial_Number, StringBuilder Firmware_Revision) ;


/**********************************************************
*	This function retrieves the value for the         *
*	calibration message that is associated with the   *
*	currently connected sensor.                       *
*						          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Message   Calibration message of the sensor       *
*                                                         *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getCalibrationMsg(handle,Message);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = getCalibrationMsg(Inst_Handle,Message)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getCalibrationMsg", CallingConvention = CallingConvention.StdCall)]
	public static extern int getCalibrationMsg (HandleRef Instrument_Handle, StringBuilder Message) ;


/**********************************************************
*	This function retrieves the connected sensor's   *
*	informations.            		                  *
*						          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Sensor_Name     Name of the sensor                *
*       Sensor_Serial_Number   Serial number of the sensor*
*       Sensor_Calibration_Message    Calibration message *
*                                               of the sensor*
*       Sensor_Type    General type of the sensor        *
*       Sensor_Subtype Detailed type of the sensor        *
*       Sensor_Flags   General informations               *
*                                               about the sensor*
*	                                                  *
*	                                                  *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Note                                              *
*	The data buffers Sensor_Name,                     *
*	Sensor_Serial_Number  and Sensor_Calibration_Message*
*	must be char arrays which are large enough.       *
*	(at least 256 bytes).                             *
*	                                                  *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getSensorInfo(handle,name,sn,calMsg,*type,*subtype,*flags);*
           *       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = getSensorInfo(Instrument_Handle,Name,SN,calMsg,Type,Subtype,Flags)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getSensorInfo", CallingConvention = CallingConvention.StdCall)]
	public static extern int getSensorInfo (HandleRef Instrument_Handle, StringBuilder Sensor_Name, StringBuilder Sensor_Serial_Number, StringBuilder Sensor_Calibration_Message, out short Sensor_Type, out short Sensor_Subtype, out short Sensor_Flags) ;


/**********************************************************
*	This function allowes to enable and disable the   *
*	instrument error query.                           *
*						          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Mode                VI_TRUE (enable)              *
*                           VI_FALSE (disable)            *
*                                                         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_errorQueryMode(handle, 0);  *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = errorQueryMode(Instrument_Handle,Mode)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_errorQueryMode", CallingConvention = CallingConvention.StdCall)]
	public static extern int errorQueryMode (HandleRef Instrument_Handle, ushort Mode) ;

/**********************************************************
*	This function wirtes the specified string on the  *
*	instrument using VISA 'viWrite' command.          *
*						          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Command             Command string of max 256 char*
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_writeRaw(handle, cmd);      *
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = writeRaw(Inst_Handle,cmd)      *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_writeRaw", CallingConvention = CallingConvention.StdCall)]
	public static extern int writeRaw (HandleRef Instrument_Handle, string Command) ;

/**********************************************************
*	This function read incmming data from the         *
*	instrument using mormal VISA 'viRead' command.    *
*						          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*       Size            Buffer Size                       *
*	Buffer             Data stored in this buffer.    *
*	                                                  *
*	Output                                            *
*	Return_Count    number of bytes read              *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_readRaw(handle, rdBuf, 256, &Return_Count);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = readRaw(Inst_Handle,rdBuf,256,Ret_Count)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_readRaw", CallingConvention = CallingConvention.StdCall)]
	public static extern int readRaw (
		HandleRef Instrument_Handle,
		StringBuilder Buffer,
		uint Size,
		out uint Return_Count) ;

/**********************************************************
*	This function sets the timeout value for reading  *
*	messages from the instrument. This is the value   *
*	for the VISA 'viSetAttribute' command using the   *
*	constant for the VI_ATTR_TMO_VALUE.               *
*						          *
*	Parameters                                        *
*	Input                                             *
*	Handle		Instrument handle         *
*	Value           timeout value in ms               *
*	                                                  *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_setTimeoutValue(handle,3000);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = setTimeoutValue(Inst_Handle,value)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_setTimeoutValue", CallingConvention = CallingConvention.StdCall)]
	public static extern int setTimeoutValue (HandleRef Instrument_Handle, uint Value) ;

/**********************************************************
*	This function gets the timeout for reading        *
*	messages from the instrument. This is the value   *
*	for the VISA 'viSetAttribute' command using the   *
*	constant for the VI_ATTR_TMO_VALUE.               *
*						          *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*       Value                Timeout value in ms          *
*                                                         *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_getTimeoutValue(handle,&Timeout);*
*        	                                          *
*       Visual Basic                                      *
*	  Function Call                                   *
*	    VB: ViStatus = getTimeoutValue(Inst_Handle,Timeout)*
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_getTimeoutValue", CallingConvention = CallingConvention.StdCall)]
	public static extern int getTimeoutValue (HandleRef Instrument_Handle, out uint Value) ;

/**********************************************************
*	This function closes the instrument.              *
*                                                         *
*	Parameters                                        *
*	Input                                             *
*	Instrument_Handle	Instrument handle         *
*	Output                                            *
*	Return                                            *
* 	(from header file)                                *
*                                                         *
*	Typical Calling                                   *
*	C:  viStatus = PM100D_close(handle);              *
*    	 	                                          *
*       Visual Basic                                      *
*  Function Call                                          *
*	  VB: ViStatus = close(Instrument_Handle)             *
***********************************************************/
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_close", CallingConvention = CallingConvention.StdCall)]
	public static extern int close (HandleRef Instrument_Handle) ;

	/// <summary>
	/// Used only on the failure path, to turn a status code into text for the exception.
	/// </summary>
	[DllImport("PM100D_32.dll", EntryPoint = "PM100D_errorMessage", CallingConvention = CallingConvention.StdCall)]
	public static extern int errorMessage (HandleRef Instrument_Handle, int Status_Code, StringBuilder Description);

	/// <summary>
	/// The single status check behind every wrapper. Zero and positive codes come back unchanged;
	/// only negative codes throw.
	/// </summary>
	public static int TestForError(HandleRef handle, int status)
	{
		// Only the sign is tested. A positive status is not treated as a failure, so a caller who
		// needs to see it must read the value that the wrapper returns.
		if (status < 0)
		ThrowError (handle,status);

		return status;
	}

	/// <summary>
	/// Declared to return int but never returns normally; every path ends in the throw.
	/// </summary>
	public static int ThrowError (HandleRef handle, int code)
	{
		// allocating an error msg of 256 chars might be little small in the worst case for some errors
		StringBuilder   sb = new StringBuilder (256);

		// The status of the lookup itself is not checked. The exception carries whatever text the
		// buffer holds afterwards, which may be empty.
		errorMessage(handle,code,sb);

		// The driver status becomes ExternalException.ErrorCode. Callers can branch on that code
		// instead of parsing the message.
		throw new ExternalException (sb.ToString(), code);
	}
}

    public void Dispose ()
    {
      Dispose(true);
      // After an explicit close the finalizer has nothing left to do. Suppressing it avoids a
      // second pass through Dispose(bool), which the _disposed flag would turn into a no-op
      // anyway.
      GC.SuppressFinalize(this);
    }


    /// <summary>
    /// The disposing flag is never read. Both the explicit path and the finalizer path close the
    /// handle, because it is a native resource and is still valid during finalization.
    /// </summary>
    private void Dispose(bool disposing) 
    {

      // Guards against a second close, and against closing after a constructor that threw. The
      // status that close returns is not checked, so Dispose and the finalizer never throw when a
      // close fails.
      if (!_disposed) 
	    {
		    // Call the DLL Close Routine...
		    PInvoke.close(_handle);
        // Replacing the wrapper drops its reference to this object and zeroes the handle. Handle
        // then reads IntPtr.Zero, and any later call on this instance passes a zero handle to the
        // driver.
        _handle = new HandleRef(null, IntPtr.Zero);
	    }
		
      // Set unconditionally, so a repeated Dispose, or the finalizer after a failed constructor,
      // leaves the state as it is.
      _disposed = true;
    }

    /// <summary>
    /// Resource_Count is the exclusive upper bound for the Index taken by getRsrcName and
    /// getRsrcInfo, so a count of 0 leaves no valid index. As in every wrapper below, a negative
    /// status throws instead of being returned, so the value returned is never negative.
    /// </summary>
    public int findRsrc (out uint Resource_Count)
    {
        int status = PInvoke.findRsrc (_handle, out Resource_Count);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Resource_Name is filled in place and needs a capacity of at least 256. The text can be
    /// passed unchanged to the string constructor to open that instrument.
    /// </summary>
    public int getRsrcName (uint Index, StringBuilder Resource_Name)
    {
        int status = PInvoke.getRsrcName (_handle, Index, Resource_Name);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// The three StringBuilders are filled in place, and each needs a capacity of at least 256 so
    /// that the native buffer is large enough.
    /// </summary>
    public int getRsrcInfo (uint Index, StringBuilder Model_Name, StringBuilder Serial_Number, StringBuilder Manufacturer, out bool Device_Available)
    {
        ushort _localDevice_Available;

        int status = PInvoke.getRsrcInfo (_handle, Index, Model_Name, Serial_Number, Manufacturer, out _localDevice_Available);

        // Converted before the status check. Because out parameters write straight into the
        // caller's variable, the converted flag is already in place if the check below throws. Any
        // nonzero value, such as 1 or 2, becomes true.
        Device_Available = Convert.ToBoolean( _localDevice_Available );

        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Register_ID and Value are signed 16-bit numbers. A register pattern above 32767 has to be
    /// passed in its two's-complement form, so 0xFFFF is sent as unchecked((short)0xFFFF), which is
    /// -1.
    /// </summary>
    public int writeRegister (short Register_ID, short Value)
    {
        int status = PInvoke.writeRegister (_handle, Register_ID, Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Value comes back as a signed short. A register that holds 0xFFFF shows here as -1, and
    /// (ushort)Value gives 65535 again.
    /// </summary>
    public int readRegister (short Register_ID, out short Value)
    {
        int status = PInvoke.readRegister (_handle, Register_ID, out Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int presetRegister ()
    {
        int status = PInvoke.presetRegister (_handle);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Each field is a short, so DateTime components must be cast, for example (short)now.Year. No
    /// range check is made on this side.
    /// </summary>
    public int setTime (short Year, short Month, short Day, short Hour, short Minute, short Second)
    {
        int status = PInvoke.setTime (_handle, Year, Month, Day, Hour, Minute, Second);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// The six fields are returned separately as the driver wrote them; they are not validated or
    /// combined here.
    /// </summary>
    public int getTime (out short Year, out short Month, out short Day, out short Hour, out short Minute, out short Second)
    {
        int status = PInvoke.getTime (_handle, out Year, out Month, out Day, out Hour, out Minute, out Second);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Takes a double, while getLineFrequency returns a short. A value written here can only read
    /// back as a whole number, so 50.0 reads as 50.
    /// </summary>
    public int setLineFrequency (double Line_Frequency)
    {
        int status = PInvoke.setLineFrequency (_handle, Line_Frequency);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// A short, so any fractional part of the frequency passed to setLineFrequency cannot appear
    /// here.
    /// </summary>
    public int getLineFrequency (out short Line_Frequency)
    {
        int status = PInvoke.getLineFrequency (_handle, out Line_Frequency);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getBatteryVoltage (out double Voltage)
    {
        int status = PInvoke.getBatteryVoltage (_handle, out Voltage);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setDispBrightness (double Brightness)
    {
        int status = PInvoke.setDispBrightness (_handle, Brightness);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getDispBrightness (out double Brightness)
    {
        int status = PInvoke.getDispBrightness (_handle, out Brightness);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setDispContrast (double Contrast)
    {
        int status = PInvoke.setDispContrast (_handle, Contrast);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getDispContrast (out double Contrast)
    {
        int status = PInvoke.getDispContrast (_handle, out Contrast);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// true is sent as 1 (low-pass filter on) and false as 0 (normal operation). Every bool setter
    /// in this class converts the same way.
    /// </summary>
    public int setInputFilterState (bool Photodiode_Input_Filter_State)
    {
        int status = PInvoke.setInputFilterState (_handle, Convert.ToUInt16(Photodiode_Input_Filter_State));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getInputFilterState (out bool Photodiode_Input_Filter_State)
    {
        ushort _localPhotodiode_Input_Filter_State;

        int status = PInvoke.getInputFilterState (_handle, out _localPhotodiode_Input_Filter_State);

        // Converted before the status check, in the same order as getRsrcInfo. Any nonzero driver
        // value reads as true.
        Photodiode_Input_Filter_State = Convert.ToBoolean( _localPhotodiode_Input_Filter_State );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    public int setAccelState (bool Thermopile_Accelerator_State)
    {
        int status = PInvoke.setAccelState (_handle, Convert.ToUInt16(Thermopile_Accelerator_State));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getAccelState (out bool Thermopile_Accelerator_State)
    {
        ushort _localThermopile_Accelerator_State;

        int status = PInvoke.getAccelState (_handle, out _localThermopile_Accelerator_State);

        // Converted before the status check; any nonzero value reads as true.
        Thermopile_Accelerator_State = Convert.ToBoolean( _localThermopile_Accelerator_State );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    public int setAccelMode (bool Thermopile_Accelerator_Mode)
    {
        int status = PInvoke.setAccelMode (_handle, Convert.ToUInt16(Thermopile_Accelerator_Mode));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getAccelMode (out bool Thermopile_Accelerator_Mode)
    {
        ushort _localThermopile_Accelerator_Mode;

        int status = PInvoke.getAccelMode (_handle, out _localThermopile_Accelerator_Mode);

        // Converted before the status check. true means tau is set by hand, false means the
        // detector time constant is measured automatically.
        Thermopile_Accelerator_Mode = Convert.ToBoolean( _localThermopile_Accelerator_Mode );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    public int setAccelTau (double Thermopile_Accelerator_Tau)
    {
        int status = PInvoke.setAccelTau (_handle, Thermopile_Accelerator_Tau);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getAccelTau (short Attribute, out double Thermopile_Accelerator_Tau)
    {
        int status = PInvoke.getAccelTau (_handle, Attribute, out Thermopile_Accelerator_Tau);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setInputAdapterType (short Custom_Sensor_Type)
    {
        int status = PInvoke.setInputAdapterType (_handle, Custom_Sensor_Type);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getInputAdapterType (out short Custom_Sensor_Type)
    {
        int status = PInvoke.getInputAdapterType (_handle, out Custom_Sensor_Type);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setAvgTime (double Average_Time)
    {
        int status = PInvoke.setAvgTime (_handle, Average_Time);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Attribute selects which value is read, using codes 0 to 3 (value, minimum, maximum, default)
    /// as listed on the declaration. Reading the minimum and maximum first gives the bounds to
    /// respect in setAvgTime. The other getters that take an Attribute use the same codes.
    /// </summary>
    public int getAvgTime (short Attribute, out double Average_Time)
    {
        int status = PInvoke.getAvgTime (_handle, Attribute, out Average_Time);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// As a short, the count cannot exceed 32767 on this side before the driver sees it.
    /// </summary>
    public int setAvgCnt (short Average_Count)
    {
        int status = PInvoke.setAvgCnt (_handle, Average_Count);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getAvgCnt (out short Average_Count)
    {
        int status = PInvoke.getAvgCnt (_handle, out Average_Count);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Later measurements are multiplied by this factor, so 0.5 halves every reported value and 1
    /// leaves values as measured.
    /// </summary>
    public int setAttenuation (double Attenuation)
    {
        int status = PInvoke.setAttenuation (_handle, Attenuation);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getAttenuation (short Attribute, out double Attenuation)
    {
        int status = PInvoke.getAttenuation (_handle, Attribute, out Attenuation);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Progress is read through getDarkAdjustState: 1 means the adjustment is still running, 0
    /// means none is running. The sensor must stay dark until the state reads 0.
    /// </summary>
    public int startDarkAdjust ()
    {
        int status = PInvoke.startDarkAdjust (_handle);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int cancelDarkAdjust ()
    {
        int status = PInvoke.cancelDarkAdjust (_handle);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getDarkAdjustState (out short State)
    {
        int status = PInvoke.getDarkAdjustState (_handle, out State);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getDarkOffset (out double Dark_Offset)
    {
        int status = PInvoke.getDarkOffset (_handle, out Dark_Offset);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// The diameter is in meters, so 0.002 is a 2 mm beam. measPowerDens depends on this value.
    /// </summary>
    public int setBeamDia (double Beam_Diameter)
    {
        int status = PInvoke.setBeamDia (_handle, Beam_Diameter);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getBeamDia (short Attribute, out double Beam_Diameter)
    {
        int status = PInvoke.getBeamDia (_handle, Attribute, out Beam_Diameter);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setWavelength (double Wavelength)
    {
        int status = PInvoke.setWavelength (_handle, Wavelength);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getWavelength (short Attribute, out double Wavelength)
    {
        int status = PInvoke.getWavelength (_handle, Attribute, out Wavelength);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setPhotodiodeResponsivity (double Response)
    {
        int status = PInvoke.setPhotodiodeResponsivity (_handle, Response);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getPhotodiodeResponsivity (short Attribute, out double Responsivity)
    {
        int status = PInvoke.getPhotodiodeResponsivity (_handle, Attribute, out Responsivity);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setThermopileResponsivity (double Response)
    {
        int status = PInvoke.setThermopileResponsivity (_handle, Response);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getThermopileResponsivity (short Attribute, out double Responsivity)
    {
        int status = PInvoke.getThermopileResponsivity (_handle, Attribute, out Responsivity);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setPyrosensorResponsivity (double Response)
    {
        int status = PInvoke.setPyrosensorResponsivity (_handle, Response);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getPyrosensorResponsivity (short Attribute, out double Responsivity)
    {
        int status = PInvoke.getPyrosensorResponsivity (_handle, Attribute, out Responsivity);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setCurrentAutoRange (bool Current_Autorange_Mode)
    {
        int status = PInvoke.setCurrentAutoRange (_handle, Convert.ToUInt16(Current_Autorange_Mode));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getCurrentAutorange (out bool Current_Autorange_Mode)
    {
        ushort _localCurrent_Autorange_Mode;

        int status = PInvoke.getCurrentAutorange (_handle, out _localCurrent_Autorange_Mode);

        // Converted before the status check; any nonzero value reads as true.
        Current_Autorange_Mode = Convert.ToBoolean( _localCurrent_Autorange_Mode );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    public int setCurrentRange (double Current_to_Measure)
    {
        int status = PInvoke.setCurrentRange (_handle, Current_to_Measure);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getCurrentRange (short Attribute, out double Current_Value)
    {
        int status = PInvoke.getCurrentRange (_handle, Attribute, out Current_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setCurrentRef (double Current_Reference_Value)
    {
        int status = PInvoke.setCurrentRef (_handle, Current_Reference_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getCurrentRef (short Attribute, out double Current_Reference_Value)
    {
        int status = PInvoke.getCurrentRef (_handle, Attribute, out Current_Reference_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setCurrentRefState (bool Current_Reference_State)
    {
        int status = PInvoke.setCurrentRefState (_handle, Convert.ToUInt16(Current_Reference_State));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getCurrentRefState (out bool Current_Reference_State)
    {
        ushort _localCurrent_Reference_State;

        int status = PInvoke.getCurrentRefState (_handle, out _localCurrent_Reference_State);

        Current_Reference_State = Convert.ToBoolean( _localCurrent_Reference_State );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    public int setEnergyRange (double Energy_to_Measure)
    {
        int status = PInvoke.setEnergyRange (_handle, Energy_to_Measure);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getEnergyRange (short Attribute, out double Energy_Value)
    {
        int status = PInvoke.getEnergyRange (_handle, Attribute, out Energy_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setEnergyRef (double Energy_Reference_Value)
    {
        int status = PInvoke.setEnergyRef (_handle, Energy_Reference_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getEnergyRef (short Attribute, out double Energy_Reference_Value)
    {
        int status = PInvoke.getEnergyRef (_handle, Attribute, out Energy_Reference_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setEnergyRefState (bool Energy_Reference_State)
    {
        int status = PInvoke.setEnergyRefState (_handle, Convert.ToUInt16(Energy_Reference_State));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getEnergyRefState (out bool Energy_Reference_State)
    {
        ushort _localEnergy_Reference_State;

        int status = PInvoke.getEnergyRefState (_handle, out _localEnergy_Reference_State);

        Energy_Reference_State = Convert.ToBoolean( _localEnergy_Reference_State );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    public int getFreqRange (out double Lower_Frequency, out double Upper_Frequency)
    {
        int status = PInvoke.getFreqRange (_handle, out Lower_Frequency, out Upper_Frequency);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setPowerAutoRange (bool Power_Autorange_Mode)
    {
        int status = PInvoke.setPowerAutoRange (_handle, Convert.ToUInt16(Power_Autorange_Mode));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getPowerAutorange (out bool Power_Autorange_Mode)
    {
        ushort _localPower_Autorange_Mode;

        int status = PInvoke.getPowerAutorange (_handle, out _localPower_Autorange_Mode);

        Power_Autorange_Mode = Convert.ToBoolean( _localPower_Autorange_Mode );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    /// <summary>
    /// Power_to_Measure is the largest power expected. setCurrentRange and setVoltageRange instead
    /// take the signal amplitude.
    /// </summary>
    public int setPowerRange (double Power_to_Measure)
    {
        int status = PInvoke.setPowerRange (_handle, Power_to_Measure);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getPowerRange (short Attribute, out double Power_Value)
    {
        int status = PInvoke.getPowerRange (_handle, Attribute, out Power_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setPowerRef (double Power_Reference_Value)
    {
        int status = PInvoke.setPowerRef (_handle, Power_Reference_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getPowerRef (short Attribute, out double Power_Reference_Value)
    {
        int status = PInvoke.getPowerRef (_handle, Attribute, out Power_Reference_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setPowerRefState (bool Power_Reference_State)
    {
        int status = PInvoke.setPowerRefState (_handle, Convert.ToUInt16(Power_Reference_State));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getPowerRefState (out bool Power_Reference_State)
    {
        ushort _localPower_Reference_State;

        int status = PInvoke.getPowerRefState (_handle, out _localPower_Reference_State);

        Power_Reference_State = Convert.ToBoolean( _localPower_Reference_State );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    public int setPowerUnit (short Power_Unit)
    {
        int status = PInvoke.setPowerUnit (_handle, Power_Unit);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getPowerUnit (out short Power_Unit)
    {
        int status = PInvoke.getPowerUnit (_handle, out Power_Unit);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setVoltageAutoRange (bool Voltage_Autorange_Mode)
    {
        int status = PInvoke.setVoltageAutoRange (_handle, Convert.ToUInt16(Voltage_Autorange_Mode));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getVoltageAutorange (out bool Voltage_Autorange_Mode)
    {
        ushort _localVoltage_Autorange_Mode;

        int status = PInvoke.getVoltageAutorange (_handle, out _localVoltage_Autorange_Mode);

        Voltage_Autorange_Mode = Convert.ToBoolean( _localVoltage_Autorange_Mode );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    public int setVoltageRange (double Voltage_to_Measure)
    {
        int status = PInvoke.setVoltageRange (_handle, Voltage_to_Measure);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getVoltageRange (short Attribute, out double Voltage_Value)
    {
        int status = PInvoke.getVoltageRange (_handle, Attribute, out Voltage_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setVoltageRef (double Voltage_Reference_Value)
    {
        int status = PInvoke.setVoltageRef (_handle, Voltage_Reference_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getVoltageRef (short Attribute, out double Voltage_Reference_Value)
    {
        int status = PInvoke.getVoltageRef (_handle, Attribute, out Voltage_Reference_Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int setVoltageRefState (bool Voltage_Reference_State)
    {
        int status = PInvoke.setVoltageRefState (_handle, Convert.ToUInt16(Voltage_Reference_State));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getVoltageRefState (out bool Voltage_Reference_State)
    {
        ushort _localVoltage_Reference_State;

        int status = PInvoke.getVoltageRefState (_handle, out _localVoltage_Reference_State);

        Voltage_Reference_State = Convert.ToBoolean( _localVoltage_Reference_State );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    /// <summary>
    /// A voltage equal to the absolute noise level, so 0.02 sets a 20 mV threshold. It matters only
    /// with a pyroelectric sensor.
    /// </summary>
    public int setPeakThreshold (double Peak_Detector_Threshold)
    {
        int status = PInvoke.setPeakThreshold (_handle, Peak_Detector_Threshold);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int getPeakThreshold (short Attribute, out double Peak_Detector_Threshold)
    {
        int status = PInvoke.getPeakThreshold (_handle, Attribute, out Peak_Detector_Threshold);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// With T equal to T0 = 25 °C, the formula on the declaration gives RT = R0, so R0 is the
    /// thermistor resistance at 25 °C. Beta scales the exponent that describes how resistance
    /// departs from R0 as the temperature moves away from 25 °C.
    /// </summary>
    public int setExtNtcParameter (double R0_Coefficient, double Beta_Coefficient)
    {
        int status = PInvoke.setExtNtcParameter (_handle, R0_Coefficient, Beta_Coefficient);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// One Attribute code applies to both outputs, so R0 and Beta always come from the same value
    /// set (current, minimum, maximum or default).
    /// </summary>
    public int getExtNtcParameter (short Attribute, out double R0_Coefficient, out double Beta_Coefficient)
    {
        int status = PInvoke.getExtNtcParameter (_handle, Attribute, out R0_Coefficient, out Beta_Coefficient);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measCurrent (out double Current)
    {
        int status = PInvoke.measCurrent (_handle, out Current);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measVoltage (out double Voltage)
    {
        int status = PInvoke.measVoltage (_handle, out Voltage);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measPower (out double Power)
    {
        int status = PInvoke.measPower (_handle, out Power);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measEnergy (out double Energy)
    {
        int status = PInvoke.measEnergy (_handle, out Energy);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Set the beam diameter and wavelength before calling, otherwise the density has no reliable
    /// basis.
    /// </summary>
    public int measPowerDens (out double Power_Density)
    {
        int status = PInvoke.measPowerDens (_handle, out Power_Density);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measEnergyDens (out double Energy_Density)
    {
        int status = PInvoke.measEnergyDens (_handle, out Energy_Density);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measFreq (out double Frequency)
    {
        int status = PInvoke.measFreq (_handle, out Frequency);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measAuxAD0 (out double Voltage)
    {
        int status = PInvoke.measAuxAD0 (_handle, out Voltage);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measAuxAD1 (out double Voltage)
    {
        int status = PInvoke.measAuxAD1 (_handle, out Voltage);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measEmmHumidity (out double Humidity)
    {
        int status = PInvoke.measEmmHumidity (_handle, out Humidity);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measEmmTemperature (out double Temperature)
    {
        int status = PInvoke.measEmmTemperature (_handle, out Temperature);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measExtNtcTemperature (out double Temperature)
    {
        int status = PInvoke.measExtNtcTemperature (_handle, out Temperature);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int measExtNtcResistance (out double Resistance)
    {
        int status = PInvoke.measExtNtcResistance (_handle, out Resistance);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// true is sent as 1, which makes the port an input; false makes it an output.
    /// setDigIoDirection(false, false, true, true) makes IO_0 and IO_1 outputs and IO_2 and IO_3
    /// inputs.
    /// </summary>
    public int setDigIoDirection (bool IO_0, bool IO_1, bool IO_2, bool IO_3)
    {
        int status = PInvoke.setDigIoDirection (_handle, Convert.ToUInt16(IO_0), Convert.ToUInt16(IO_1), Convert.ToUInt16(IO_2), Convert.ToUInt16(IO_3));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// true means the port is an input and false means it is an output.
    /// </summary>
    public int getDigIoDirection (out bool IO_0, out bool IO_1, out bool IO_2, out bool IO_3)
    {
        ushort _localIO_0;
        ushort _localIO_1;
        ushort _localIO_2;
        ushort _localIO_3;

        int status = PInvoke.getDigIoDirection (_handle, out _localIO_0, out _localIO_1, out _localIO_2, out _localIO_3);

        // All four flags are converted before the status check, so they are in the caller's
        // variables even when the check throws.
        IO_0 = Convert.ToBoolean( _localIO_0 );
        IO_1 = Convert.ToBoolean( _localIO_1 );
        IO_2 = Convert.ToBoolean( _localIO_2 );
        IO_3 = Convert.ToBoolean( _localIO_3 );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    /// <summary>
    /// true drives a port high and false drives it low. A port configured as an input ignores this,
    /// so set the direction with setDigIoDirection first.
    /// </summary>
    public int setDigIoOutput (bool IO_0, bool IO_1, bool IO_2, bool IO_3)
    {
        int status = PInvoke.setDigIoOutput (_handle, Convert.ToUInt16(IO_0), Convert.ToUInt16(IO_1), Convert.ToUInt16(IO_2), Convert.ToUInt16(IO_3));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// true means the port is set high. Ports configured as inputs still report the level last
    /// written.
    /// </summary>
    public int getDigIoOutput (out bool IO_0, out bool IO_1, out bool IO_2, out bool IO_3)
    {
        ushort _localIO_0;
        ushort _localIO_1;
        ushort _localIO_2;
        ushort _localIO_3;

        int status = PInvoke.getDigIoOutput (_handle, out _localIO_0, out _localIO_1, out _localIO_2, out _localIO_3);

        IO_0 = Convert.ToBoolean( _localIO_0 );
        IO_1 = Convert.ToBoolean( _localIO_1 );
        IO_2 = Convert.ToBoolean( _localIO_2 );
        IO_3 = Convert.ToBoolean( _localIO_3 );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    /// <summary>
    /// true means the port is high. Ports configured as outputs report their shadow register, not
    /// the level measured on the pin.
    /// </summary>
    public int getDigIoPort (out bool IO_0, out bool IO_1, out bool IO_2, out bool IO_3)
    {
        ushort _localIO_0;
        ushort _localIO_1;
        ushort _localIO_2;
        ushort _localIO_3;

        int status = PInvoke.getDigIoPort (_handle, out _localIO_0, out _localIO_1, out _localIO_2, out _localIO_3);

        IO_0 = Convert.ToBoolean( _localIO_0 );
        IO_1 = Convert.ToBoolean( _localIO_1 );
        IO_2 = Convert.ToBoolean( _localIO_2 );
        IO_3 = Convert.ToBoolean( _localIO_3 );

        PInvoke.TestForError(_handle,status);

        return status;
    }

    /// <summary>
    /// Error_Number is the instrument's own queue entry and is separate from the returned status.
    /// Each call removes one entry, so call until Error_Number reads 0 to empty the queue.
    /// Error_Message needs a capacity of at least 256.
    /// </summary>
    public int errorQuery (out int Error_Number, StringBuilder Error_Message)
    {
        int status = PInvoke.errorQuery (_handle, out Error_Number, Error_Message);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    public int reset ()
    {
        int status = PInvoke.reset (_handle);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// A Self_Test_Result of 0 means the test passed. Description is filled in place and needs a
    /// capacity of at least 256.
    /// </summary>
    public int selfTest (out short Self_Test_Result, StringBuilder Description)
    {
        int status = PInvoke.selfTest (_handle, out Self_Test_Result, Description);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Both buffers are filled in place and each needs a capacity of at least 256.
    /// </summary>
    public int revisionQuery (StringBuilder Instrument_Driver_Revision, StringBuilder Firmware_Revision)
    {
        int status = PInvoke.revisionQuery (_handle, Instrument_Driver_Revision, Firmware_Revision);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// All four buffers are filled in place and each needs a capacity of at least 256.
    /// </summary>
    public int identificationQuery (StringBuilder Manufacturer_Name, StringBuilder Device_Name, StringBuilder Serial_Number, StringBuilder Firmware_Revision)
    {
        int status = PInvoke.identificationQuery (_handle, Manufacturer_Name, Device_Name, Serial_Number, Firmware_Revision);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Message is filled in place, and its capacity sets the size of the native buffer.
    /// </summary>
    public int getCalibrationMsg (StringBuilder Message)
    {
        int status = PInvoke.getCalibrationMsg (_handle, Message);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// The three StringBuilders need a capacity of at least 256 each. Type, subtype and flags come
    /// back as raw shorts and are not converted here.
    /// </summary>
    public int getSensorInfo (StringBuilder Sensor_Name, StringBuilder Sensor_Serial_Number, StringBuilder Sensor_Calibration_Message, out short Sensor_Type, out short Sensor_Subtype, out short Sensor_Flags)
    {
        int status = PInvoke.getSensorInfo (_handle, Sensor_Name, Sensor_Serial_Number, Sensor_Calibration_Message, out Sensor_Type, out Sensor_Subtype, out Sensor_Flags);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// true is sent as 1 to enable the instrument error query and false as 0 to disable it.
    /// </summary>
    public int errorQueryMode (bool Mode)
    {
        int status = PInvoke.errorQueryMode (_handle, Convert.ToUInt16(Mode));
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Command is marshalled as an ANSI string, so characters outside the ANSI code page do not
    /// reach the instrument unchanged. The driver accepts at most 256 characters.
    /// </summary>
    public int writeRaw (string Command)
    {
        int status = PInvoke.writeRaw (_handle, Command);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// Keep Size no larger than Buffer.Capacity, because the native buffer is sized from the
    /// capacity. The text is read back as a null-terminated string, so Buffer.Length can be shorter
    /// than Return_Count when the data contains a zero byte.
    /// </summary>
    public int readRaw (StringBuilder Buffer, uint Size, out uint Return_Count)
    {
        int status = PInvoke.readRaw (_handle, Buffer, Size, out Return_Count);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// The value is in milliseconds, so 3000 allows a read 3 s for a reply before it times out.
    /// </summary>
    public int setTimeoutValue (uint Value)
    {
        int status = PInvoke.setTimeoutValue (_handle, Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }

    /// <summary>
    /// The value is in milliseconds, in the same unit as setTimeoutValue.
    /// </summary>
    public int getTimeoutValue (out uint Value)
    {
        int status = PInvoke.getTimeoutValue (_handle, out Value);
        PInvoke.TestForError(_handle,status);
        return status;
    }
  }
}
