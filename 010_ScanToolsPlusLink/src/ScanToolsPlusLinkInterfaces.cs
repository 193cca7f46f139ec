/*
 * Declares the managed side of a scanning engine's COM types, so that calls made through these
 * interfaces reach the engine's objects and events raised by the engine reach managed delegates.
 * Each I-prefixed dual interface carries the members, and a coclass interface with the same GUID
 * and a CoClass attribute lets C# code write new Scanner() to create the named class.
 * ScanningManager joins the manager's methods with _IScanningManagerEvents_Event, whose
 * ComEventInterface attribute routes every += and -= to _IScanningManagerEvents_EventProvider,
 * which forwards it to its own add_ and remove_ methods. The provider holds a connection point and
 * a list of sink helpers, and Finalize tears both down last. The two creatable classes have no
 * managed bodies: the runtime binds each extern accessor to the COM member with the same DispId.
 */
namespace ScanToolsPlusLink
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    // The coclass interfaces, the interfaces their classes implement and the event interface of
    // the scanner's interop assembly, in the form of their siblings. GUIDs of interfaces that no
    // other file names are this assembly's own.

    [ComImport, Guid("39A30752-09E7-4FA8-B1CF-B27B6FFEABD7"), CoClass(typeof(ScanningManagerClass))]
    public interface ScanningManager : IScanningManager, _IScanningManagerEvents_Event
    {
    }

    /// <summary>
    /// ComEventInterface names the COM source interface and the provider type that the runtime
    /// creates to carry subscriptions for it. ComVisible(false) keeps the interface out of anything
    /// exported back to COM, and FHidden keeps it out of type browsers.
    /// </summary>
    [ComVisible(false), ComEventInterface(typeof(_IScanningManagerEvents), typeof(_IScanningManagerEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _IScanningManagerEvents_Event
    {
        /// <summary>
        /// The X and OnX pairs, such as ScanError and OnScanError or SessionComplete and
        /// OnSessionComplete, are separate events with separate delegate types. A handler attached
        /// to one of them is not called for the other, so a subscriber must pick the one the engine
        /// actually raises.
        /// </summary>
        event _IScanningManagerEvents_ClipEventHandler Clip;
        event _IScanningManagerEvents_DiagDataAvailableEventHandler DiagDataAvailable;
        event _IScanningManagerEvents_DocCancelledEventHandler DocCancelled;
        event _IScanningManagerEvents_DocCompleteEventHandler DocComplete;
        event _IScanningManagerEvents_DocInitEventHandler DocInit;
        event _IScanningManagerEvents_DocRejectedEventHandler DocRejected;
        event _IScanningManagerEvents_DocStackedEventHandler DocStacked;
        event _IScanningManagerEvents_FormIdentifiedEventHandler FormIdentified;
        event _IScanningManagerEvents_OnDiagDataAvailableEventHandler OnDiagDataAvailable;
        event _IScanningManagerEvents_OnDocCompleteEventHandler OnDocComplete;
        event _IScanningManagerEvents_OnGeneralErrorEventHandler OnGeneralError;
        event _IScanningManagerEvents_OnScanErrorEventHandler OnScanError;
        event _IScanningManagerEvents_OnScannerButtonPressedEventHandler OnScannerButtonPressed;
        event _IScanningManagerEvents_OnSessionCompleteEventHandler OnSessionComplete;
        event _IScanningManagerEvents_OnSheetAtPrintHeadEventHandler OnSheetAtPrintHead;
        event _IScanningManagerEvents_PreScoreEventHandler PreScore;
        event _IScanningManagerEvents_PreTerminateEventHandler PreTerminate;
        event _IScanningManagerEvents_ResolvedEventHandler Resolved;
        event _IScanningManagerEvents_ScanErrorEventHandler ScanError;
        event _IScanningManagerEvents_ScannerButtonPressedEventHandler ScannerButtonPressed;
        event _IScanningManagerEvents_ScannerFoundEventHandler ScannerFound;
        event _IScanningManagerEvents_ScannerSearchEventHandler ScannerSearch;
        event _IScanningManagerEvents_ServerMessageBoxEventHandler ServerMessageBox;
        event _IScanningManagerEvents_SessionCompleteEventHandler SessionComplete;
        event _IScanningManagerEvents_SessionInitEventHandler SessionInit;
        event _IScanningManagerEvents_SheetAcquiredEventHandler SheetAcquired;
        event _IScanningManagerEvents_SheetCancelledEventHandler SheetCancelled;
        event _IScanningManagerEvents_SheetCompleteEventHandler SheetComplete;
        event _IScanningManagerEvents_SheetInitEventHandler SheetInit;
        event _IScanningManagerEvents_SheetStackedEventHandler SheetStacked;
        event _IScanningManagerEvents_XPrintEventHandler XPrint;
    }

    internal sealed partial class _IScanningManagerEvents_EventProvider
    {
        /// <summary>
        /// Explicit implementation: a += on the interface becomes add_Clip(value) and a -= becomes
        /// remove_Clip(value). Every line down to XPrint follows this pattern, so a new event needs
        /// a line here, a matching event in _IScanningManagerEvents_Event, and add_ and remove_
        /// methods with the same suffix.
        /// </summary>
        event _IScanningManagerEvents_ClipEventHandler _IScanningManagerEvents_Event.Clip { add { add_Clip(value); } remove { remove_Clip(value); } }
        event _IScanningManagerEvents_DiagDataAvailableEventHandler _IScanningManagerEvents_Event.DiagDataAvailable { add { add_DiagDataAvailable(value); } remove { remove_DiagDataAvailable(value); } }
        event _IScanningManagerEvents_DocCancelledEventHandler _IScanningManagerEvents_Event.DocCancelled { add { add_DocCancelled(value); } remove { remove_DocCancelled(value); } }
        event _IScanningManagerEvents_DocCompleteEventHandler _IScanningManagerEvents_Event.DocComplete { add { add_DocComplete(value); } remove { remove_DocComplete(value); } }
        event _IScanningManagerEvents_DocInitEventHandler _IScanningManagerEvents_Event.DocInit { add { add_DocInit(value); } remove { remove_DocInit(value); } }
        event _IScanningManagerEvents_DocRejectedEventHandler _IScanningManagerEvents_Event.DocRejected { add { add_DocRejected(value); } remove { remove_DocRejected(value); } }
        event _IScanningManagerEvents_DocStackedEventHandler _IScanningManagerEvents_Event.DocStacked { add { add_DocStacked(value); } remove { remove_DocStacked(value); } }
        event _IScanningManagerEvents_FormIdentifiedEventHandler _IScanningManagerEvents_Event.FormIdentified { add { add_FormIdentified(value); } remove { remove_FormIdentified(value); } }
        event _IScanningManagerEvents_OnDiagDataAvailableEventHandler _IScanningManagerEvents_Event.OnDiagDataAvailable { add { add_OnDiagDataAvailable(value); } remove { remove_OnDiagDataAvailable(value); } }
        event _IScanningManagerEvents_OnDocCompleteEventHandler _IScanningManagerEvents_Event.OnDocComplete { add { add_OnDocComplete(value); } remove { remove_OnDocComplete(value); } }
        event _IScanningManagerEvents_OnGeneralErrorEventHandler _IScanningManagerEvents_Event.OnGeneralError { add { add_OnGeneralError(value); } remove { remove_OnGeneralError(value); } }
        event _IScanningManagerEvents_OnScanErrorEventHandler _IScanningManagerEvents_Event.OnScanError { add { add_OnScanError(value); } remove { remove_OnScanError(value); } }
        event _IScanningManagerEvents_OnScannerButtonPressedEventHandler _IScanningManagerEvents_Event.OnScannerButtonPressed { add { add_OnScannerButtonPressed(value); } remove { remove_OnScannerButtonPressed(value); } }
        event _IScanningManagerEvents_OnSessionCompleteEventHandler _IScanningManagerEvents_Event.OnSessionComplete { add { add_OnSessionComplete(value); } remove { remove_OnSessionComplete(value); } }
        event _IScanningManagerEvents_OnSheetAtPrintHeadEventHandler _IScanningManagerEvents_Event.OnSheetAtPrintHead { add { add_OnSheetAtPrintHead(value); } remove { remove_OnSheetAtPrintHead(value); } }
        event _IScanningManagerEvents_PreScoreEventHandler _IScanningManagerEvents_Event.PreScore { add { add_PreScore(value); } remove { remove_PreScore(value); } }
        event _IScanningManagerEvents_PreTerminateEventHandler _IScanningManagerEvents_Event.PreTerminate { add { add_PreTerminate(value); } remove { remove_PreTerminate(value); } }
        event _IScanningManagerEvents_ResolvedEventHandler _IScanningManagerEvents_Event.Resolved { add { add_Resolved(value); } remove { remove_Resolved(value); } }
        event _IScanningManagerEvents_ScanErrorEventHandler _IScanningManagerEvents_Event.ScanError { add { add_ScanError(value); } remove { remove_ScanError(value); } }
        event _IScanningManagerEvents_ScannerButtonPressedEventHandler _IScanningManagerEvents_Event.ScannerButtonPressed { add { add_ScannerButtonPressed(value); } remove { remove_ScannerButtonPressed(value); } }
        event _IScanningManagerEvents_ScannerFoundEventHandler _IScanningManagerEvents_Event.ScannerFound { add { add_ScannerFound(value); } remove { remove_ScannerFound(value); } }
        event _IScanningManagerEvents_ScannerSearchEventHandler _IScanningManagerEvents_Event.ScannerSearch { add { add_ScannerSearch(value); } remove { remove_ScannerSearch(value); } }
        event _IScanningManagerEvents_ServerMessageBoxEventHandler _IScanningManagerEvents_Event.ServerMessageBox { add { add_ServerMessageBox(value); } remove { remove_ServerMessageBox(value); } }
        event _IScanningManagerEvents_SessionCompleteEventHandler _IScanningManagerEvents_Event.SessionComplete { add { add_SessionComplete(value); } remove { remove_SessionComplete(value); } }
        event _IScanningManagerEvents_SessionInitEventHandler _IScanningManagerEvents_Event.SessionInit { add { add_SessionInit(value); } remove { remove_SessionInit(value); } }
        event _IScanningManagerEvents_SheetAcquiredEventHandler _IScanningManagerEvents_Event.SheetAcquired { add { add_SheetAcquired(value); } remove { remove_SheetAcquired(value); } }
        event _IScanningManagerEvents_SheetCancelledEventHandler _IScanningManagerEvents_Event.SheetCancelled { add { add_SheetCancelled(value); } remove { remove_SheetCancelled(value); } }
        event _IScanningManagerEvents_SheetCompleteEventHandler _IScanningManagerEvents_Event.SheetComplete { add { add_SheetComplete(value); } remove { remove_SheetComplete(value); } }
        event _IScanningManagerEvents_SheetInitEventHandler _IScanningManagerEvents_Event.SheetInit { add { add_SheetInit(value); } remove { remove_SheetInit(value); } }
        event _IScanningManagerEvents_SheetStackedEventHandler _IScanningManagerEvents_Event.SheetStacked { add { add_SheetStacked(value); } remove { remove_SheetStacked(value); } }
        /// <summary>
        /// The interface declares 31 events and this class implements all 31 of them. A missing one
        /// would make the class fail to satisfy the interface it implements.
        /// </summary>
        event _IScanningManagerEvents_XPrintEventHandler _IScanningManagerEvents_Event.XPrint { add { add_XPrint(value); } remove { remove_XPrint(value); } }

        /// <summary>
        /// Called by Dispose: unadvises every sink still connected and releases the connection point.
        /// </summary>
        public void Finalize()
        {
            // Locks the provider instance itself. Any other code that locks the same object waits
            // until the sinks are unadvised and the fields are cleared, so it cannot see a half
            // torn-down state.
            lock (this)
            {
                // A null connection point means teardown has already run or no connection point
                // was ever set. Returning here makes a second call do nothing, because the fields
                // below are nulled on the first pass.
                if (this.m_ConnectionPoint == null)
                    return;
                // Each sink helper keeps the cookie it received when it was advised. Passing that
                // cookie to Unadvise disconnects exactly that sink from the event source. The loop
                // must come before the release below, because it still needs the connection point.
                foreach (_IScanningManagerEvents_SinkHelper sink in this.m_aEventSinkHelpers)
                    this.m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                // Drops the runtime callable wrapper's reference to the connection point once
                // every sink has been unadvised.
                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                // Clearing both fields is what sends any later call into the early return above.
                // It also lets the sink helpers be collected.
                this.m_ConnectionPoint = null;
                this.m_aEventSinkHelpers = null;
            }
        }
    }

    /// <summary>
    /// FDual with FDispatchable marks a dual interface. Without an InterfaceType attribute the
    /// runtime calls it through vtable slots in declaration order, so the members of these dual
    /// interfaces must not be reordered or have others inserted among them.
    /// </summary>
    [ComImport, Guid("B21D782A-0832-499A-A334-A5C4DB5CEFD2"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IScanner
    {
        /// <summary>
        /// Returns the engine's hardware configuration object, marshalled as an interface pointer
        /// and typed by the HardwareConfig coclass interface, so its settings can be read and
        /// written through IHardwareConfig.
        /// </summary>
        [DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        HardwareConfig GetScannerConfig();
    }

    /// <summary>
    /// A coclass interface carries the same GUID as the interface it extends. Casting a Scanner to
    /// IScanner therefore reaches the same COM interface, while new Scanner() creates the class
    /// named in CoClass.
    /// </summary>
    [ComImport, Guid("B21D782A-0832-499A-A334-A5C4DB5CEFD2"), CoClass(typeof(ScannerClass))]
    public interface Scanner : IScanner
    {
    }

    [ComImport, Guid("2D396535-3071-47AB-A557-8881BF6B9542"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IScanEventArgs
    {
        /// <summary>
        /// The field name goes to COM as a BSTR, and the answer comes back as a bool telling
        /// whether that field counts as resolved for this scan event.
        /// </summary>
        [DispId(14)]
        bool IsFieldResolved([MarshalAs(UnmanagedType.BStr), In] string FieldName);
    }

    [ComImport, Guid("2D396535-3071-47AB-A557-8881BF6B9542"), CoClass(typeof(ScanEventArgsClass))]
    public interface ScanEventArgs : IScanEventArgs
    {
    }

    [ComImport, Guid("0E69CA2B-276B-4D82-B323-39AC98EDED8D"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IOmrBuffer
    {
        /// <summary>
        /// Both arguments travel as 32-bit ints: a read-levels switch and the handle of the window
        /// to display into.
        /// </summary>
        [DispId(5)]
        void Display([In] int bDispReadLevels, [In] int hwnd);
        /// <summary>
        /// A bubble is addressed by cell, track and side of sheet. SetBubble below takes the same
        /// three coordinates plus the value, so a value written with SetBubble is addressed the
        /// same way GetBubble reads it.
        /// </summary>
        [DispId(0x60020005)]
        BubbleValue GetBubble([In] int Cell, [In] int Track, [In] SideOfSheet sos);
        [DispId(0x60020007)]
        void SetBubble([In] int Cell, [In] int Track, [In] SideOfSheet sos, [In] BubbleValue Value);
    }

    [ComImport, Guid("0E69CA2B-276B-4D82-B323-39AC98EDED8D"), CoClass(typeof(omrBufferClass))]
    public interface omrBuffer : IOmrBuffer
    {
    }

    [ComImport, Guid("0949A347-5780-47B0-8A07-5BB54870DD4E"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IScanErrors : IEnumerable
    {
        /// <summary>
        /// DispId -4 is the standard COM enumerator member. The custom marshaler wraps the returned
        /// IEnumVARIANT as a managed IEnumerator, which is what lets foreach walk the errors. The
        /// new modifier hides IEnumerable.GetEnumerator with this marshalled version.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// Read-only values the collection reports alongside its errors. They have getters only, so
        /// nothing here can change them.
        /// </summary>
        string RecoveryString { [DispId(1)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        string ExpectedSheetString { [DispId(2)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// A sheet number, returned as an int, alongside the string form in ExpectedSheetString.
        /// </summary>
        int ExpectedSheetNo { [DispId(3)] get; }
    }

    [ComImport, Guid("0949A347-5780-47B0-8A07-5BB54870DD4E"), CoClass(typeof(scanErrorsClass))]
    public interface scanErrors : IScanErrors
    {
    }

    /// <summary>
    /// One error of a scanErrors collection.
    /// </summary>
    [ComImport, Guid("8C799F88-7F87-4DF0-9D2E-47F71C54676C"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface ScanError
    {
        /// <summary>
        /// Only a getter is declared, so an error's text can be read but not changed through this
        /// interface.
        /// </summary>
        string Description { [DispId(1)] [return: MarshalAs(UnmanagedType.BStr)] get; }
    }

    [ComImport, Guid("A87736E8-513B-4FDA-A0C1-960F8800B76A"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface GeneralError
    {
        string Message { [DispId(1)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// Classifies a general error by L_ERRMSG_TYPE_ENUM, alongside its text in Message.
        /// </summary>
        L_ERRMSG_TYPE_ENUM ErrorType { [DispId(2)] get; }
    }

    [ComImport, Guid("40975DA0-BF74-47E8-B03A-9A14837AAF93"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface SheetOutput
    {
        /// <summary>
        /// A read-only BSTR holding the partial data record of the sheet.
        /// </summary>
        string PartialDataRecordinNCSFormat { [DispId(1)] [return: MarshalAs(UnmanagedType.BStr)] get; }
    }

    /// <summary>
    /// Declares no members. Through this declaration a DocOutput can only be held, passed on or
    /// cast to another interface.
    /// </summary>
    [ComImport, Guid("2D6A9F7C-98B2-4715-A90B-56A6E67D8F27"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface DocOutput
    {
    }

    [ComImport, Guid("FEE318CC-A549-4A98-86EC-7077B95B7D51"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IClip
    {
        /// <summary>
        /// Writes the clip image to the file path given as a BSTR.
        /// </summary>
        [DispId(2)]
        void WriteToFile([MarshalAs(UnmanagedType.BStr), In] string ImageFile);
        /// <summary>
        /// Writes the same clip image to a caller-supplied COM stream instead of a path, which
        /// allows the data to be kept in memory.
        /// </summary>
        [DispId(15)]
        void WriteToStream([MarshalAs(UnmanagedType.Interface), In] IStream pStream);
    }

    [ComImport, Guid("FEE318CC-A549-4A98-86EC-7077B95B7D51"), CoClass(typeof(ClipClass))]
    public interface Clip : IClip
    {
    }

    [ComImport, Guid("02F7D319-E956-4E53-80DC-4A55D4AFC4EC"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IClips : IEnumerable
    {
        /// <summary>
        /// Uses the same enumerator DispId and custom marshaler as IScanErrors, so foreach over a
        /// Clips collection yields the clips one by one.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }

    [ComImport, Guid("02F7D319-E956-4E53-80DC-4A55D4AFC4EC"), CoClass(typeof(ClipsClass))]
    public interface Clips : IClips
    {
    }

    [ComImport, Guid("A83AA631-0D2F-4D65-8E60-094369F07A2B"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IOmrHelper
    {
        /// <summary>
        /// Defines the bubble at the given cell, track and side with a BubbleType. These are the
        /// same coordinates IOmrBuffer uses to get and set bubble values.
        /// </summary>
        [DispId(0x60020001)]
        void BuildBubble([In] int Cell, [In] int Track, [In] SideOfSheet sos, [In] BubbleType bt);
        /// <summary>
        /// SpecialName marks the let_ methods as property-put accessors exposed as methods. Each
        /// one passes a SAFEARRAY of Location records (VT_RECORD), so the Array given must hold
        /// Location values. Front and back sides are set separately.
        /// </summary>
        [DispId(0x60020002), SpecialName]
        void let_FrontTimingMarks([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(Location))] ref Array pVal);
        [DispId(0x60020005), SpecialName]
        void let_BackTimingMarks([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(Location))] ref Array pVal);
        /// <summary>
        /// Bubble offsets come as a SAFEARRAY of Location records, in the same way as the timing
        /// marks, with one call for each side of the sheet.
        /// </summary>
        [DispId(0x60020008), SpecialName]
        void let_FrontBubbleOffsets([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(Location))] ref Array pVal);
        [DispId(0x6002000B), SpecialName]
        void let_BackBubbleOffsets([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(Location))] ref Array pVal);
    }

    [ComImport, Guid("A83AA631-0D2F-4D65-8E60-094369F07A2B"), CoClass(typeof(OmrHelperClass))]
    public interface OmrHelper : IOmrHelper
    {
    }


    /// <summary>
    /// Pairs ISheet with SheetClass, so new Sheet() creates a SheetClass. The GUID is shared with
    /// ISheet.
    /// </summary>
    [ComImport, Guid("DFC6245C-1116-485E-B5FD-1570DA93F50D"), CoClass(typeof(SheetClass))]
    public interface Sheet : ISheet
    {
    }

    /// <summary>
    /// The getter and setter of each property share one DispId. A COM property get and put are told
    /// apart by invoke kind, not by number. The Disable and WriteOperationsLog settings are ints
    /// rather than bools, so they cross to COM as 32-bit values.
    /// </summary>
    [ComImport, Guid("67771E5E-5D31-4385-82F9-BACC6BF922CD"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IHardwareConfig
    {
        L_BAUDRATE_ENUM BaudRate { [DispId(1)] get; [DispId(1)] set; }
        L_PORT_ENUM BarcodePort { [DispId(2)] get; [DispId(2)] set; }
        L_DATABITS_ENUM DataBits { [DispId(3)] get; [DispId(3)] set; }
        int DisableBarcodeReader { [DispId(4)] get; [DispId(4)] set; }
        int DisableSelectStacker { [DispId(5)] get; [DispId(5)] set; }
        int DisableTransportPrinter { [DispId(6)] get; [DispId(6)] set; }
        L_SCANNERMODEL_ENUM Model { [DispId(7)] get; [DispId(7)] set; }
        L_PARITY_ENUM Parity { [DispId(8)] get; [DispId(8)] set; }
        L_STOPBITS_ENUM StopBits { [DispId(9)] get; [DispId(9)] set; }
        /// <summary>
        /// Timeout is a plain int, and its unit is not stated in this declaration.
        /// </summary>
        int Timeout { [DispId(10)] get; [DispId(10)] set; }
        int WriteOperationsLog { [DispId(11)] get; [DispId(11)] set; }
    }

    [ComImport, Guid("67771E5E-5D31-4385-82F9-BACC6BF922CD"), CoClass(typeof(HardwareConfigClass))]
    public interface HardwareConfig : IHardwareConfig
    {
    }

    /// <summary>
    /// FCanCreate makes the class creatable. ClassInterfaceType.None stops the runtime from
    /// generating a class interface, so callers reach it only through IHardwareConfig or
    /// HardwareConfig, and either cast works.
    /// </summary>
    [ComImport, Guid("9D5A3EEB-AF20-46B0-A8BB-BE88EB80C497"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class HardwareConfigClass : IHardwareConfig, HardwareConfig
    {
        /// <summary>
        /// Each accessor is extern with MethodCodeType.Runtime: the runtime supplies the body and
        /// forwards the call to the COM object. The DispIds here must stay equal to those in
        /// IHardwareConfig.
        /// </summary>
        public virtual extern L_BAUDRATE_ENUM BaudRate { [DispId(1)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(1)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern L_PORT_ENUM BarcodePort { [DispId(2)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(2)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern L_DATABITS_ENUM DataBits { [DispId(3)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(3)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern int DisableBarcodeReader { [DispId(4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(4)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern int DisableSelectStacker { [DispId(5)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(5)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern int DisableTransportPrinter { [DispId(6)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(6)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern L_SCANNERMODEL_ENUM Model { [DispId(7)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(7)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern L_PARITY_ENUM Parity { [DispId(8)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(8)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern L_STOPBITS_ENUM StopBits { [DispId(9)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(9)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern int Timeout { [DispId(10)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(10)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern int WriteOperationsLog { [DispId(11)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(11)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
    }

    [ComImport, Guid("7D9F6873-5032-41CD-8E13-C9B2E2E971E8"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface ISessionInfo
    {
        /// <summary>
        /// All four directory and name settings are read/write BSTRs, each marshalled as BStr in
        /// both directions.
        /// </summary>
        string DataDirectory { [DispId(1)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(1)] [param: MarshalAs(UnmanagedType.BStr)] set; }
        string ApplicationDirectory { [DispId(2)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(2)] [param: MarshalAs(UnmanagedType.BStr)] set; }
        string ProfileDirectory { [DispId(3)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(3)] [param: MarshalAs(UnmanagedType.BStr)] set; }
        string Application { [DispId(4)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(4)] [param: MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// LightSource and Synchronous are not strings, so they need no MarshalAs: an enum value
        /// and a bool.
        /// </summary>
        L_LIGHT_SOURCE_ENUM LightSource { [DispId(5)] get; [DispId(5)] set; }
        bool Synchronous { [DispId(6)] get; [DispId(6)] set; }
    }

    [ComImport, Guid("7D9F6873-5032-41CD-8E13-C9B2E2E971E8"), CoClass(typeof(SessionInfoClass))]
    public interface SessionInfo : ISessionInfo
    {
    }

    /// <summary>
    /// Built like HardwareConfigClass: creatable, with no generated class interface, and with
    /// runtime-supplied accessors that forward to the COM object.
    /// </summary>
    [ComImport, Guid("CB2513AE-0D24-401E-AFAA-E4E530CA6685"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class SessionInfoClass : ISessionInfo, SessionInfo
    {
        /// <summary>
        /// The DispIds 1 to 6 must match those of ISessionInfo for the same property, or a call
        /// would reach a different member.
        /// </summary>
        public virtual extern string DataDirectory { [DispId(1)] [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(1)] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern string ApplicationDirectory { [DispId(2)] [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(2)] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern string ProfileDirectory { [DispId(3)] [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(3)] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern string Application { [DispId(4)] [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(4)] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern L_LIGHT_SOURCE_ENUM LightSource { [DispId(5)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(5)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        public virtual extern bool Synchronous { [DispId(6)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(6)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
    }

    /// <summary>
    /// The answer SetGenErrorResolution takes after a general error: nonzero continues scanning.
    /// </summary>
    public enum L_GENERROR_RESOLUTION_ENUM
    {
        /// <summary>
        /// The values are fixed explicitly because they cross to COM as integers. Renumbering them
        /// would change what the engine receives.
        /// </summary>
        L_GENERROR_RESOLUTION_STOP = 0,
        L_GENERROR_RESOLUTION_CONTINUE = 1
    }
}
