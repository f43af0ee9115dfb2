/*
 * Declares a COM-imported class whose methods have no managed bodies. Each extern method marked
 * InternalCall is routed by the runtime to the unmanaged COM object, and its marshalling
 * attributes fix how arguments cross that boundary. Every method returns a 32-bit integer status,
 * and results come back through ref parameters, which carry the caller's value in and the callee's
 * value out. Arrays travel as System.Array marshalled as SAFEARRAYs, images as object marshalled
 * as a VARIANT, and sensor ids and file names as BSTRs. The events named by ComSourceInterfaces
 * are wired up by the event provider in the interop file.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using stdole;
namespace GrFingerXLib
{

    /// <summary>
    /// ComImport with this Guid makes constructing the class create the unmanaged COM class with
    /// that id, and FCanCreate marks it as creatable. ClassInterfaceType.None generates no class
    /// interface, so callers reach the methods through the listed interfaces.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("71944DD6-B5D2-4558-AD02-0435CB2B39DF")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("GrFingerXLib._IGrFingerXCtrlEvents\0\0")]
    public class GrFingerXCtrlClass : IGrFingerXCtrl, GrFingerXCtrl, _IGrFingerXCtrlEvents_Event
    {
        /// <summary>
        /// Each DispId is the member's dispatch id in the unmanaged interface and must match it. A
        /// wrong DispId or signature here fails at run time, not at compile time.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1)]
        public virtual extern int Initialize();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(2)]
        public virtual extern int Finalize();

        /// <summary>
        /// contextId is in/out: the unmanaged side writes an id back into it. DestroyContext and
        /// every method with an int context parameter take such an id, so a context is created
        /// before those calls and destroyed after them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(3)]
        public virtual extern int CreateContext([In] [Out] ref int contextId);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(4)]
        public virtual extern int DestroyContext([In] int contextId);

        /// <summary>
        /// Both templates are passed by ref but marked In, so only the caller's arrays go across
        /// and nothing is copied back into them. verifyScore is the only value written back besides
        /// the status code.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(5)]
        public virtual extern int Verify([In] ref Array queryTemplate, [In] ref Array referenceTemplate, [In] [Out] ref int verifyScore, [In] int context);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(6)]
        public virtual extern int IdentifyPrepare([In] ref Array templateQuery, [In] int context);

        /// <summary>
        /// Unlike Verify, this takes no query template; the query is supplied through
        /// IdentifyPrepare with the same context, so that call comes first.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(7)]
        public virtual extern int Identify([In] ref Array templateReference, [In] [Out] ref int identifyScore, [In] int context);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(8)]
        public virtual extern int SetIdentifyParameters([In] int identifyThreshold, [In] int identifyRotationTolerance, [In] int context);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(9)]
        public virtual extern int SetVerifyParameters([In] int verifyThreshold, [In] int verifyRotationTolerance, [In] int context);

        /// <summary>
        /// Both values are in/out, so the callee overwrites whatever the caller passed in; the
        /// initial values only matter if the call fails.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(11)]
        public virtual extern int GetIdentifyParameters([In] [Out] ref int identifyThreshold, [In] [Out] ref int identifyRotationTolerance, [In] int context);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(12)]
        public virtual extern int GetVerifyParameters([In] [Out] ref int verifyThreshold, [In] [Out] ref int verifyRotationTolerance, [In] int context);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(13)]
        public virtual extern int CapInitialize();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(14)]
        public virtual extern int CapFinalize();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(15)]
        public virtual extern int CapStartCapture([In] [MarshalAs(UnmanagedType.BStr)] string idSensor);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(16)]
        public virtual extern int CapStopCapture([In] [MarshalAs(UnmanagedType.BStr)] string idSensor);

        /// <summary>
        /// UnmanagedType.Struct marshals rawImage as a VARIANT, and [In] on the ref sends it one
        /// way only.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(18)]
        public virtual extern int CapSaveRawImageToFile([In] [MarshalAs(UnmanagedType.Struct)] ref object rawImage, [In] int width, [In] int height, [In] [MarshalAs(UnmanagedType.BStr)] string fileName, [In] int imageFormat);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(19)]
        public virtual extern int CapLoadImageFromFile([In] [MarshalAs(UnmanagedType.BStr)] string fileName, [In] int res);

        /// <summary>
        /// The picture parameter is a ref interface pointer marked In and Out, so on return it
        /// holds an IPictureDisp from the unmanaged side; hdc crosses as a plain int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(20)]
        public virtual extern int CapRawImageToHandle([In] [MarshalAs(UnmanagedType.Struct)] ref object rawImage, [In] int width, [In] int height, [In] int hdc, [In] [ComAliasName("stdole.IPictureDisp")] [Out] [MarshalAs(UnmanagedType.Interface)] ref IPictureDisp handler);

        /// <summary>
        /// tpt and tptSize are both in/out: the caller's array and size go in, and the callee's
        /// array and size come back in the same variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(21)]
        public virtual extern int Extract([In] [MarshalAs(UnmanagedType.Struct)] ref object rawImage, [In] int width, [In] int height, [In] int res, [In] [Out] ref Array tpt, [In] [Out] ref int tptSize, [In] int context);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(22)]
        public virtual extern int BiometricDisplay([In] ref Array tptQuery, [In] [MarshalAs(UnmanagedType.Struct)] ref object rawImage, [In] int width, [In] int height, [In] int res, [In] int hdc, [ComAliasName("stdole.IPictureDisp")] [In] [Out] [MarshalAs(UnmanagedType.Interface)] ref IPictureDisp handler, [In] int matchContext);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(23)]
        public virtual extern int SetBiometricDisplayColors([In] int minutiaeColor, [In] int minutiaeMatchedColor, [In] int segmentColor, [In] int segmentMatchedColor, [In] int inclinationColor, [In] int inclinationMatchedColor);

        /// <summary>
        /// The two release numbers come back as single bytes through the ref parameters; the return
        /// value is only the status.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(24)]
        public virtual extern int GetGrFingerVersion([In] [Out] ref byte majorRelease, [In] [Out] ref byte minorRelease);
    }
}
