/*
 * Declares managed bindings for COM objects: two coclasses whose methods the runtime forwards to
 * the COM object, plus the enums and structs that cross that boundary as integers and fixed-layout
 * records. A clip writes its image either to a file path, passed as a BSTR, or into a stream
 * interface supplied by the caller. The clip collection exposes an enumerator through the standard
 * new-enum dispatch identifier, so foreach can walk it. The structs use sequential layout with
 * 4-byte packing, so their field order sets the native layout.
 */
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ScanToolsPlusLink {
    [Guid("A5F96B9D-00D2-450D-B93D-FA5C7C06B79B")]
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    public class ClipClass : IClip, Clip {
        /// <summary>
        /// Late-bound callers reach this method through dispatch identifier 2, and the path string
        /// is converted to a BSTR on the way out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void WriteToFile([In][MarshalAs(UnmanagedType.BStr)] string ImageFile);

        /// <summary>
        /// The stream crosses as an interface pointer, so the COM side writes the image into the
        /// caller's stream instead of a file.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void WriteToStream([In][MarshalAs(UnmanagedType.Interface)] IStream pStream);

    }

    [Guid("FD576DE1-01D2-4C71-9872-B5843CF923B4")]
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    public class ClipsClass : IClips, Clips, IEnumerable {
        /// <summary>
        /// Dispatch identifier -4 marks the collection's enumerator, and the custom marshaler wraps
        /// the returned COM enumerator as an IEnumerator for foreach.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Dual stream modes rules
    /// </summary>
    public enum DualStreamMode {
        Disabled = 0,
        TrueColor = 1,
        NonDroppedBitone = 2,
    }

    /// <summary>
    /// Pack 4 with sequential layout fixes both fields' offsets, so reordering them changes what
    /// native code reads.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct BubbleValue {
        public OMRLevel Value;
        public BubbleType Style;
    }

    /// <summary>
    /// Values come from position: esPass is 0 and esOnlineCorr is 4. Inserting or reordering
    /// members shifts every later value.
    /// </summary>
    public enum EditState {
        esPass,
        esFail,
        esReject,
        esClear,
        esOnlineCorr,
    }


    /// <summary>
    /// Image acquisition exit point
    /// </summary>
    public enum ExitPointEnum {
        L_EVENT_NOTINEXIT = 0x0,
        L_EVENT_INIT = 0x1,
        L_EVENT_ACQUIRE = 0x2,
        L_EVENT_DOCCHK = 0x3,
        L_EVENT_RESOLVE = 0x4,
        /// <summary>
        /// Declaration order is not numeric order here: this member is 0x7, while the two that
        /// follow are 0x5 and 0x6.
        /// </summary>
        L_EVENT_PRESCORE = 0x7,
        L_EVENT_XPRINT = 0x5,
        L_EVENT_DOCDONE = 0x6,
        L_EVENT_PRECONVERTHDR = 0x8,
        L_EVENT_POSTCONVERTHDR = 0x9,
        L_EVENT_PRECONVERT = 0xA,
        /// <summary>
        /// This member shares 0x9 with L_EVENT_POSTCONVERTHDR, and the next member and
        /// L_EVENT_PRECORRECT_OMR share 0xA and 0x8 with earlier names. A switch cannot list two
        /// names that have one value, and ToString may return either name.
        /// </summary>
        L_EVENT_PRECONVERT_OMR = 0x9,
        L_EVENT_PRECNVT = 0xA,
        L_EVENT_POSTCONVERT = 0xB,
        L_EVENT_SHEETDONE = 0xC,
        L_EVENT_POSTDOCDONE = 0xD,
        L_EVENT_PRECORRECT = 0xE,
        L_EVENT_PRECORRECT_OMR = 0x8,
        L_EVENT_DOCLIP = 0xF,
        L_EVENT_DOCINIT = 0x10,
        L_EVENT_DOCCANCELLED = 0x11,
        L_EVENT_PRETERMINATE = 0x12,
        L_EVENT_SHEETSTACKED = 0x13,
        L_EVENT_SHEETINIT = 0x14,
        L_EVENT_SHEETCANCELLED = 0x15,
        L_EVENT_SHEETCOMPLETE = 0x16,
        L_EVENT_DOCCOMPLETE = 0x17,
        L_EVENT_SESSIONCOMPLETE = 0x18,
        L_EVENT_WAIT = 0x19,
        L_EVENT_DOCREJECTED = 0x1A,
        L_EVENT_SCANNERBUTTONPRESSED = 0x1B,
        L_EVENT_SERVERMESSAGEBOX = 0x1C,
        L_EVENT_SCANNERSEARCH = 0x1D,
        L_EVENT_SCANNERFOUND = 0x1E,
        L_EVENT_SCANNERSEARCHCOMPLETE = 0x1F,
        /// <summary>
        /// These two values stand apart at 0x62 and 0x63, well past the contiguous run that ends at
        /// 0x1F.
        /// </summary>
        L_EVENT_ONERROR = 0x62,
        L_EVENT_CLEANUP = 0x63,
    }


    /// <summary>
    /// This structure describes the attributes for requesting a clip.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct ClipAttributes {
        public ClipCoordinateSpace ClipCoordinateSpace;
        public UnitOfMeasure UnitOfMeasure;
        public ClipRegion ClipRegion;
        public ClipCompressionMethod CompressionMethod;
        public ClipDepth ClipDepth;
        /// <summary>
        /// Each short field here is followed by a 4-byte field, so Pack 4 adds two bytes of padding
        /// after it. The native struct must match that padding.
        /// </summary>
        public short CombineWithForm;
        public ClipRotation ClipRotation;
        public short BitoneEdgeContrastEnhancement;
        public BitoneThresholdType BitoneThresholdType;
        public int ManualBitoneThreshold;
        public short EnableBackgroundOffset;
        public int BackgroundOffset;
        public int JpegQuality;
        public short Archive;
        public int Tag;
    }

    /// <summary>
    /// Select the 1 Bit conversion threshold type.
    /// </summary>
    public enum BitoneThresholdType {
        dataHandPrint,
        dataMachinePrint,
        dataOmr,
        dataPicture,
        dataManualBitone,
    }

    public enum BubbleType {
        btBubble,
        btCheckMark,
        btTickMark,
    }

    /// <summary>
    /// Select the desired coordinate space for the clipping rectangle.
    /// </summary>
    public enum ClipCoordinateSpace {
        csOmr,
        csWorld,
        csPixel,
        csHybrid,
    }

    /// <summary>
    /// Select the compression method to apply to this image.
    /// </summary>
    public enum ClipCompressionMethod {
        cpmNone,
        cpmPackBitsRLE,
        cpmGroup3,
        cpmGroup4,
        cpmJPEG,
        cpmLZW,
    }


    /// <summary>
    /// Select enum is used to define size of the output image.
    /// </summary>
    public enum ClipDepth {
        /// <summary>
        /// Values come from position: cdBitone is 0, cd24Bit is 4 and cdBitoneNonDropped is 6. Only
        /// members added at the end keep the existing values.
        /// </summary>
        cdBitone,
        cd4Bit,
        cd8Bit,
        cd8BitFull,
        cd24Bit,
        cd24BitNonDropped,
        cdBitoneNonDropped,
        cd4BitNonDropped,
        cd8BitNonDropped,
    }


    /// <summary>
    /// This structure defines the rectangle to clip/crop relative to the current coordinate space.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct ClipRegion {
        /// <summary>
        /// The four ints and the side selector are laid out in declaration order, so their order is
        /// part of the native contract.
        /// </summary>
        public int xStart;
        public int yStart;
        public int cxSpan;
        public int cySpan;
        public SideOfSheet SideOfSheet;
    }

    /// <summary>
    /// Select how much to rotate the image.
    /// </summary>
    public enum ClipRotation {
        rotNone,
        rot90,
        rot180,
        rot270,
    }
}
