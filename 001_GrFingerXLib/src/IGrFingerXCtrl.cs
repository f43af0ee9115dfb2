/*
 * Declares the managed view of a COM control for fingerprint templates: context management,
 * template comparison, image capture and rendering, and a version query. Every member is an
 * InternalCall stub, so the runtime forwards each call to the COM object and no managed body
 * exists. Most calls take an int context that CreateContext writes out through its ref argument,
 * and DestroyContext takes the same id back. Inputs and outputs go through ref parameters marked
 * In and Out, while each method's own result comes back as an int whose meaning is left to the
 * caller.
 */
namespace GrFingerXLib {
    /// <summary>
    /// ComImport means the runtime never builds this type itself; it binds to an existing COM
    /// object through the Guid below, so the Guid must stay exactly as the server registers it or
    /// QueryInterface will fail.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("A92FF0A8-F969-4AB9-99FB-9D7C03DF38C7")]
    [System.Runtime.InteropServices.TypeLibType(((short)(0x10c0)))]
    public interface IGrFingerXCtrl {
        
        /// <summary>
        /// With no InterfaceType attribute the interface is treated as dual, so the order in which
        /// members are declared fixes their vtable slots; inserting, removing or reordering members
        /// shifts every later slot and calls land on the wrong native method.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Initialize();
        
        [System.Runtime.InteropServices.DispId(2)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Finalize();
        
        /// <summary>
        /// contextId is In and Out, so whatever the caller passes is sent in and the value the
        /// server writes is copied back; the other methods take that returned id by value as
        /// context.
        /// </summary>
        [System.Runtime.InteropServices.DispId(3)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CreateContext([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int contextId);

        [System.Runtime.InteropServices.DispId(4)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int DestroyContext([System.Runtime.InteropServices.In()] int contextId);
        
        /// <summary>
        /// By default a ref System.Array is marshaled as a SAFEARRAY, so both templates go across
        /// as COM arrays; only verifyScore is copied back, since the arrays carry In alone.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Verify(
            [System.Runtime.InteropServices.In()] ref System.Array queryTemplate, 
            [System.Runtime.InteropServices.In()] ref System.Array referenceTemplate, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int verifyScore, 
            [System.Runtime.InteropServices.In()] int context);
        
        /// <summary>
        /// The query template is passed here and Identify takes only a reference template, so the
        /// context id is the only value the two calls share.
        /// </summary>
        [System.Runtime.InteropServices.DispId(6)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int IdentifyPrepare(
            [System.Runtime.InteropServices.In()] ref System.Array templateQuery, 
            [System.Runtime.InteropServices.In()] int context);

        /// <summary>
        /// identifyScore is In and Out and is the only value copied back; call this once per
        /// reference template, each time with the same context passed to IdentifyPrepare.
        /// </summary>
        [System.Runtime.InteropServices.DispId(7)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Identify(
            [System.Runtime.InteropServices.In()] ref System.Array templateReference, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int identifyScore, 
            [System.Runtime.InteropServices.In()] int context);
        
        /// <summary>
        /// Both values go in by value; GetIdentifyParameters, under DispId 11 because 10 is not
        /// used here, reads the same pair back for a context.
        /// </summary>
        [System.Runtime.InteropServices.DispId(8)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int SetIdentifyParameters(
            [System.Runtime.InteropServices.In()] int identifyThreshold, 
            [System.Runtime.InteropServices.In()] int identifyRotationTolerance,
            [System.Runtime.InteropServices.In()] int context);
        
        [System.Runtime.InteropServices.DispId(9)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int SetVerifyParameters(
            [System.Runtime.InteropServices.In()] int verifyThreshold, 
            [System.Runtime.InteropServices.In()] int verifyRotationTolerance, 
            [System.Runtime.InteropServices.In()] int context);
        
        /// <summary>
        /// Each out value is also sent in, so pass initialised ints; the server overwrites them
        /// with the stored threshold and rotation tolerance.
        /// </summary>
        [System.Runtime.InteropServices.DispId(11)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetIdentifyParameters(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int identifyThreshold, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int identifyRotationTolerance, 
            [System.Runtime.InteropServices.In()] int context);
        
        [System.Runtime.InteropServices.DispId(12)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetVerifyParameters(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int verifyThreshold, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int verifyRotationTolerance, 
            [System.Runtime.InteropServices.In()] int context);
        
        /// <summary>
        /// CapInitialize and CapFinalize take no context, unlike the template methods above.
        /// </summary>
        [System.Runtime.InteropServices.DispId(13)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CapInitialize();
        
        [System.Runtime.InteropServices.DispId(14)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CapFinalize();
        
        /// <summary>
        /// The sensor id is marshaled as a BSTR, and CapStopCapture takes the same kind of string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(15)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CapStartCapture([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string idSensor);
        
        [System.Runtime.InteropServices.DispId(16)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CapStopCapture([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string idSensor);
        
        /// <summary>
        /// DispId 17 is skipped, so this member sits at 18; rawImage is a ref object marshaled as a
        /// VARIANT, and width and height are passed separately because the VARIANT carries no size.
        /// </summary>
        [System.Runtime.InteropServices.DispId(18)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CapSaveRawImageToFile(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object rawImage, 
            [System.Runtime.InteropServices.In()] int width, 
            [System.Runtime.InteropServices.In()] int height, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string fileName, 
            [System.Runtime.InteropServices.In()] int imageFormat);
        
        /// <summary>
        /// The file name goes over as a BSTR and res as a plain int, with no output parameter
        /// besides the int result.
        /// </summary>
        [System.Runtime.InteropServices.DispId(19)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CapLoadImageFromFile(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string fileName, 
            [System.Runtime.InteropServices.In()] int res);
        
        /// <summary>
        /// handler comes back as a stdole.IPictureDisp interface pointer; it is In and Out, so a
        /// caller may pass null and read the interface the server writes.
        /// </summary>
        [System.Runtime.InteropServices.DispId(20)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CapRawImageToHandle(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object rawImage, 
            [System.Runtime.InteropServices.In()] int width, 
            [System.Runtime.InteropServices.In()] int height, 
            [System.Runtime.InteropServices.In()] int hdc,
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.ComAliasName("stdole.IPictureDisp")] ref stdole.IPictureDisp handler);
        
        /// <summary>
        /// tpt and tptSize are both In and Out, so the caller's array and size are sent and the
        /// server's array and size are copied back in their place; read the template only after the
        /// call returns.
        /// </summary>
        [System.Runtime.InteropServices.DispId(21)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Extract(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object rawImage, 
            [System.Runtime.InteropServices.In()] int width, 
            [System.Runtime.InteropServices.In()] int height, 
            [System.Runtime.InteropServices.In()] int res, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref System.Array tpt, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int tptSize, 
            [System.Runtime.InteropServices.In()] int context);
        
        /// <summary>
        /// Takes the same raw image fields as Extract plus a query template and a device context,
        /// and writes a picture interface back through handler; the last argument is named
        /// matchContext rather than context.
        /// </summary>
        [System.Runtime.InteropServices.DispId(22)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int BiometricDisplay(
            [System.Runtime.InteropServices.In()] ref System.Array tptQuery, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object rawImage, 
            [System.Runtime.InteropServices.In()] int width, 
            [System.Runtime.InteropServices.In()] int height, 
            [System.Runtime.InteropServices.In()] int res, 
            [System.Runtime.InteropServices.In()] int hdc, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.ComAliasName("stdole.IPictureDisp")] ref stdole.IPictureDisp handler, 
            [System.Runtime.InteropServices.In()] int matchContext);
        
        /// <summary>
        /// Six colours are passed as plain ints, three kinds each with a matched variant, and no
        /// context, so this call is not tied to any id from CreateContext.
        /// </summary>
        [System.Runtime.InteropServices.DispId(23)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int SetBiometricDisplayColors(
            [System.Runtime.InteropServices.In()] int minutiaeColor, 
            [System.Runtime.InteropServices.In()] int minutiaeMatchedColor, 
            [System.Runtime.InteropServices.In()] int segmentColor, 
            [System.Runtime.InteropServices.In()] int segmentMatchedColor, 
            [System.Runtime.InteropServices.In()] int inclinationColor, 
            [System.Runtime.InteropServices.In()] int inclinationMatchedColor);
        
        /// <summary>
        /// Each release number is a single byte marshaled In and Out; pass initialised bytes and
        /// read the values the server writes back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(24)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetGrFingerVersion(
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref byte majorRelease, 
            [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref byte minorRelease);
    }
}
