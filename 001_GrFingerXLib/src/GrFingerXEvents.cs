// The event side of the GrFingerX type library's interop, which the other files of this assembly
// name: the events interface, its delegates, the co-class interface, and the event provider's
// Finalize (its Dispose calls it).
using System;
using System.Runtime.InteropServices;
namespace GrFingerXLib
{
    [ComImport]
    [Guid("8D7EE181-74C0-498C-8715-DBCD75BCE01A")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public interface _IGrFingerXCtrlEvents
    {
        [DispId(1)] void SensorPlug([In] [MarshalAs(UnmanagedType.BStr)] string idSensor);
        [DispId(2)] void SensorUnplug([In] [MarshalAs(UnmanagedType.BStr)] string idSensor);
        [DispId(3)] void FingerUp([In] [MarshalAs(UnmanagedType.BStr)] string idSensor);
        [DispId(4)] void FingerDown([In] [MarshalAs(UnmanagedType.BStr)] string idSensor);
        [DispId(5)] void ImageAcquired([In] [MarshalAs(UnmanagedType.BStr)] string idSensor, [In] int width, [In] int height, [In] [MarshalAs(UnmanagedType.Struct)] ref object rawImage, [In] int res);
    }

    public delegate void _IGrFingerXCtrlEvents_SensorPlugEventHandler(string idSensor);
    public delegate void _IGrFingerXCtrlEvents_SensorUnplugEventHandler(string idSensor);
    public delegate void _IGrFingerXCtrlEvents_FingerUpEventHandler(string idSensor);
    public delegate void _IGrFingerXCtrlEvents_FingerDownEventHandler(string idSensor);
    public delegate void _IGrFingerXCtrlEvents_ImageAcquiredEventHandler(string idSensor, int width, int height, ref object rawImage, int res);

    /// <summary>
    /// The events' source interface. It declares no event members: the co-class declares none to
    /// implement them, and the event provider subscribes through its add_/remove_ methods.
    /// </summary>
    [ComEventInterface(typeof(_IGrFingerXCtrlEvents), typeof(_IGrFingerXCtrlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IGrFingerXCtrlEvents_Event
    {
    }

    [ComImport]
    [Guid("A92FF0A8-F969-4AB9-99FB-9D7C03DF38C7")]
    [CoClass(typeof(GrFingerXCtrlClass))]
    public interface GrFingerXCtrl : IGrFingerXCtrl, _IGrFingerXCtrlEvents_Event
    {
    }

    internal sealed partial class _IGrFingerXCtrlEvents_EventProvider
    {
        /// <summary>Unadvises every sink still connected (Dispose calls it).</summary>
        public void Finalize()
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint != null)
                {
                    foreach (_IGrFingerXCtrlEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}
