/*
 * Declares .NET bindings for a COM component that cuts image clips out of scanned sheets and
 * writes them to files or streams, along with the enums and structs that cross that boundary. Each
 * ComImport class uses ClassInterfaceType.None and extern InternalCall members, so the runtime
 * forwards every call to the native object, matched by the DispId shown. The caller fills a
 * ClipRegion, a ClipAttributes or plain coordinates and passes it to ClipHelper, which returns a
 * Clip or IStream or writes the image directly. ClipReader and ClipServer expose an Open, then
 * Read or MoveNext, then Close sequence over an application definition file.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Collections;

namespace ScanToolsPlusLink
{
	/// <summary>
	/// Stored in ClipAttributes.BitoneThresholdType; like every enum here its underlying type is
	/// int, so it takes four bytes in a marshaled struct.
	/// </summary>
	public enum BitoneThresholdType
	{
		dataHandPrint = 0,
		dataMachinePrint = 1,
		dataOmr = 2,
		dataPicture = 3,
		dataManualBitone = 4,
	}

	/// <summary>
	/// Sequential layout with Pack=4 makes declaration order the binary layout the native side
	/// reads, so reordering fields, inserting one or changing a type shifts every later offset;
	/// each short here takes two bytes, and the next four-byte field is aligned to a four-byte
	/// boundary.
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=4)]
	public struct ClipAttributes
	{
		public ClipCoordinateSpace ClipCoordinateSpace;
		public UnitOfMeasure UnitOfMeasure;
		/// <summary>
		/// Embedded inline rather than by reference, so the ClipRegion fields take up space inside
		/// this struct.
		/// </summary>
		public ClipRegion ClipRegion;
		public ClipCompressionMethod CompressionMethod;
		public ClipDepth ClipDepth;
		public short CombineWithForm;
		public ClipRotation ClipRotation;
		public short BitoneEdgeContrastEnhancement;
		public BitoneThresholdType BitoneThresholdType;
		public int ManualBitoneThreshold;
		public short EnableBackgroundOffset;
		public int BackgroundOffset;
		public int JpegQuality;
		public short Archive;
		/// <summary>
		/// Has the same type as the Tag argument of ClipServerClass.GetClip.
		/// </summary>
		public int Tag;
	}
	/// <summary>
	/// The Guid is the class identifier of the native object; unlike ClipReaderClass and
	/// ClipServerClass it lacks the FCanCreate flag, and Clip objects are what the helper, reader
	/// and server methods return.
	/// </summary>
	[Guid("A5F96B9D-00D2-450D-B93D-FA5C7C06B79B")]
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	public class ClipClass : IClip, Clip
	{
		/// <summary>
		/// The path is marshaled as a BSTR; the DispId must match IClip.WriteToFile.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2)]
		public virtual extern void WriteToFile([MarshalAs(UnmanagedType.BStr), In] string ImageFile);
		/// <summary>
		/// Receives a COM IStream interface pointer, not a .NET Stream.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void WriteToStream([MarshalAs(UnmanagedType.Interface), In] IStream pStream);
	}

	/// <summary>
	/// Only the numeric values cross the boundary, so renumbering a member changes what the native
	/// code receives.
	/// </summary>
	public enum ClipCompressionMethod
	{
		cpmNone = 0,
		cpmPackBitsRLE = 1,
		cpmGroup3 = 2,
		cpmGroup4 = 3,
		cpmJPEG = 4,
	}

	public enum ClipCoordinateSpace
	{
		csOmr = 0,
		csWorld = 1,
	}

	public enum ClipDepth
	{
		cdBitone = 0,
		cd4Bit = 1,
		cd8Bit = 2,
		cd8BitFull = 3,
	}

	/// <summary>
	/// The methods come in three groups: DispIds 6, 7, 8 and 12 take a ClipRegion, 14 to 17 take a
	/// ClipAttributes, and 18 to 20 take separate coordinates and a side.
	/// </summary>
	[Guid("42F41D84-2BBC-42CF-9915-01AE577505CF")]
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	public class ClipHelperClass : IClipHelper, ClipHelper
	{
		/// <summary>
		/// ref passes the struct by address, and [In] marks it as input only.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(6)]
		public virtual extern void WriteClipToFile([In] ref ClipRegion ClipRegion, [MarshalAs(UnmanagedType.BStr), In] string FileName);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(7)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Clip GetClip([In] ref ClipRegion ClipRegion);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		public virtual extern void WriteClipToStream([In] ref ClipRegion ClipRegion, [MarshalAs(UnmanagedType.Interface), In] IStream Stream);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(12)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern IStream GetClipAsStream([In] ref ClipRegion ClipRegion);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		public virtual extern void WriteClipToStream2([In] ref ClipAttributes ClipAttributes, [MarshalAs(UnmanagedType.Interface), In] IStream Stream);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Clip GetClip2([In] ref ClipAttributes ClipAttributes);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(16)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern IStream GetClipAsStream2([In] ref ClipAttributes ClipAttributes);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(17)]
		public virtual extern void WriteClipToFile2([In] ref ClipAttributes ClipAttributes, [MarshalAs(UnmanagedType.BStr), In] string FileName);
		/// <summary>
		/// The coordinates are passed by value in the same order as the ClipRegion fields.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(18)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Clip GetClip3([In] int xStart, [In] int yStart, [In] int cxSpan, [In] int cySpan, [In] SideOfSheet SideOfSheet);
		/// <summary>
		/// Same arguments as GetClip3 but passed by reference, so the native side receives pointers
		/// to the four ints.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(19)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Clip GetClip4([In] ref int xStart, [In] ref int yStart, [In] ref int cxSpan, [In] ref int cySpan, [In] SideOfSheet SideOfSheet);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(20)]
		public virtual extern void WriteClipToFile3([In] int xStart, [In] int yStart, [In] int cxSpan, [In] int cySpan, [In] SideOfSheet SideOfSheet, [MarshalAs(UnmanagedType.BStr), In] string FileName);
	}

	/// <summary>
	/// Open takes the application definition file path and an IStream; Read returns one Clip per
	/// call.
	/// </summary>
	[Guid("E6508E4E-63D0-43DF-870A-73E9DD6C5939")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	public class ClipReaderClass : IClipReader, ClipReader
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		public virtual extern void Open([MarshalAs(UnmanagedType.BStr), In] string AppDefFile, [MarshalAs(UnmanagedType.Interface), In] IStream BaseStream);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Clip Read();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)]
		public virtual extern void Close();
	}

	/// <summary>
	/// Five fields in the order xStart, yStart, cxSpan, cySpan, SideOfSheet, which also fixes the
	/// parameter order GetClip3, GetClip4 and WriteClipToFile3 use.
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=4)]
	public struct ClipRegion
	{
		public int xStart;
		public int yStart;
		public int cxSpan;
		public int cySpan;
		public SideOfSheet SideOfSheet;
	}

	public enum ClipRotation
	{
		rotNone = 0,
		rot90 = 1,
		rot180 = 2,
		rot270 = 3,
	}

	/// <summary>
	/// Opened with two BSTR paths; MoveNext and Reset step the server's position, and GetClip
	/// selects a clip by an int Tag.
	/// </summary>
	[Guid("ED69AA2F-3A37-49CD-BE44-54942D66A67F")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	public class ClipServerClass : IClipServer, ClipServer
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		public virtual extern void Open([MarshalAs(UnmanagedType.BStr), In] string AppDefFile, [MarshalAs(UnmanagedType.BStr), In] string MasterClipFile);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)]
		public virtual extern void Close();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(4)]
		public virtual extern bool MoveNext();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(6)]
		public virtual extern void Reset();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(9)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Clip GetClip([In] int Tag);
	}

	/// <summary>
	/// DispId -4 marks the COM enumeration method, and EnumeratorToEnumVariantMarshaler wraps the
	/// returned IEnumVARIANT as an IEnumerator, so foreach works over this object.
	/// </summary>
	[Guid("FD576DE1-01D2-4C71-9872-B5843CF923B4")]
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	public class ClipsClass : IClips, Clips, IEnumerable
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();
	}

	public enum EditState
	{
		esPass = 0,
		esFail = 1,
		esReject = 2,
		esClear = 3,
	}

	/// <summary>
	/// Several names share a value: PRECONVERT_OMR and POSTCONVERTHDR are both 9, PRECNVT and
	/// PRECONVERT both 10, and PRECORRECT_OMR and PRECONVERTHDR both 8, so a switch can have only
	/// one case label per value and ToString may return either alias. Declaration order is not
	/// numeric order either, since PRESCORE (7) comes before XPRINT (5).
	/// </summary>
	public enum ExitPointEnum
	{
		L_EVENT_NOTINEXIT = 0,
		L_EVENT_INIT = 1,
		L_EVENT_ACQUIRE = 2,
		L_EVENT_DOCCHK = 3,
		L_EVENT_RESOLVE = 4,
		L_EVENT_PRESCORE = 7,
		L_EVENT_XPRINT = 5,
		L_EVENT_DOCDONE = 6,
		L_EVENT_PRECONVERTHDR = 8,
		L_EVENT_POSTCONVERTHDR = 9,
		L_EVENT_PRECONVERT = 10,
		L_EVENT_PRECONVERT_OMR = 9,
		L_EVENT_PRECNVT = 10,
		L_EVENT_POSTCONVERT = 11,
		L_EVENT_SHEETDONE = 12,
		L_EVENT_POSTDOCDONE = 13,
		L_EVENT_PRECORRECT = 14,
		L_EVENT_PRECORRECT_OMR = 8,
		L_EVENT_DOCLIP = 15,
		/// <summary>
		/// ONERROR and CLEANUP sit at 98 and 99, apart from the run from 0 to 15.
		/// </summary>
		L_EVENT_ONERROR = 98,
		L_EVENT_CLEANUP = 99,
	}

	/// <summary>
	/// A dual ComImport interface is called through its vtable in declaration order, so reordering
	/// or inserting members sends calls to the wrong native slot even when DispIds are unchanged.
	/// </summary>
	[Guid("1F3BF74A-D082-4590-82ED-06D5AA07D239")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IClip
	{
		[DispId(2)]
		void WriteToFile([MarshalAs(UnmanagedType.BStr), In] string ImageFile);
		[DispId(15)]
		void WriteToStream([MarshalAs(UnmanagedType.Interface), In] IStream pStream);
	}

	/// <summary>
	/// The members keep the same order and DispIds as ClipHelperClass; the DispId gaps are left as
	/// they are.
	/// </summary>
	[Guid("5E93557E-A7D1-48DA-96CC-A9D5F8651C96")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IClipHelper
	{
		[DispId(6)]
		void WriteClipToFile([In] ref ClipRegion ClipRegion, [MarshalAs(UnmanagedType.BStr), In] string FileName);
		[DispId(7)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Clip GetClip([In] ref ClipRegion ClipRegion);
		[DispId(8)]
		void WriteClipToStream([In] ref ClipRegion ClipRegion, [MarshalAs(UnmanagedType.Interface), In] IStream Stream);
		[DispId(12)]
		[return: MarshalAs(UnmanagedType.Interface)]
		IStream GetClipAsStream([In] ref ClipRegion ClipRegion);
		[DispId(14)]
		void WriteClipToStream2([In] ref ClipAttributes ClipAttributes, [MarshalAs(UnmanagedType.Interface), In] IStream Stream);
		[DispId(15)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Clip GetClip2([In] ref ClipAttributes ClipAttributes);
		[DispId(16)]
		[return: MarshalAs(UnmanagedType.Interface)]
		IStream GetClipAsStream2([In] ref ClipAttributes ClipAttributes);
		[DispId(17)]
		void WriteClipToFile2([In] ref ClipAttributes ClipAttributes, [MarshalAs(UnmanagedType.BStr), In] string FileName);
		[DispId(18)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Clip GetClip3([In] int xStart, [In] int yStart, [In] int cxSpan, [In] int cySpan, [In] SideOfSheet SideOfSheet);
		[DispId(19)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Clip GetClip4([In] ref int xStart, [In] ref int yStart, [In] ref int cxSpan, [In] ref int cySpan, [In] SideOfSheet SideOfSheet);
		[DispId(20)]
		void WriteClipToFile3([In] int xStart, [In] int yStart, [In] int cxSpan, [In] int cySpan, [In] SideOfSheet SideOfSheet, [MarshalAs(UnmanagedType.BStr), In] string FileName);
	}

	[Guid("F6B0C564-D5E6-469C-B4DA-AF04070E2773")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IClipReader
	{
		[DispId(1)]
		void Open([MarshalAs(UnmanagedType.BStr), In] string AppDefFile, [MarshalAs(UnmanagedType.Interface), In] IStream BaseStream);
		[DispId(2)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Clip Read();
		[DispId(3)]
		void Close();
	}

	/// <summary>
	/// DispIds 1, 3, 4, 6 and 9 are not contiguous; only the vtable order and these ids must match
	/// the native interface.
	/// </summary>
	[Guid("D68CF142-5020-4797-8398-74CB70DF325A")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IClipServer
	{
		[DispId(1)]
		void Open([MarshalAs(UnmanagedType.BStr), In] string AppDefFile, [MarshalAs(UnmanagedType.BStr), In] string MasterClipFile);
		[DispId(3)]
		void Close();
		[DispId(4)]
		bool MoveNext();
		[DispId(6)]
		void Reset();
		[DispId(9)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Clip GetClip([In] int Tag);
	}

	/// <summary>
	/// The new modifier hides IEnumerable.GetEnumerator, so enumeration goes through the COM method
	/// with DispId -4 and its custom marshaler.
	/// </summary>
	[Guid("01C0D0B2-071D-47AD-A5F1-195EEFD54F09")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IClips : IEnumerable
	{
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new IEnumerator GetEnumerator();
	}

	[Guid("0E69CA2B-276B-4D82-B323-39AC98EDED8D")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IOmrBuffer
	{
		/// <summary>
		/// Both arguments are 32-bit ints, including the window handle.
		/// </summary>
		[DispId(5)]
		void Display([In] int bDispReadLevels, [In] int hwnd);
	}

	/// <summary>
	/// Uses the same DispId -4 and enumerator marshaler pattern as IClips.
	/// </summary>
	[Guid("0949A347-5780-47B0-8A07-5BB54870DD4E")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IScanErrors : IEnumerable
	{
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new IEnumerator GetEnumerator();
	}

	[Guid("2D396535-3071-47AB-A557-8881BF6B9542")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IScanEventArgs
	{
		/// <summary>
		/// The field name is marshaled as a BSTR, and the result reports whether that field is
		/// resolved.
		/// </summary>
		[DispId(14)]
		bool IsFieldResolved([MarshalAs(UnmanagedType.BStr), In] string FieldName);
	}

	[Guid("B21D782A-0832-499A-A334-A5C4DB5CEFD2")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IScanner
	{
		/// <summary>
		/// Returns the configuration as a HardwareConfig COM interface pointer.
		/// </summary>
		[DispId(10)]
		[return: MarshalAs(UnmanagedType.Interface)]
		HardwareConfig GetScannerConfig();
	}
}
