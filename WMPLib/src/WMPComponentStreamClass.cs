/*
 * Declares a creatable COM class that implements IStream and the WMPComponentStream interface, so
 * a new instance can be passed to IWMPXMLParser.ParseStream or to the RemoteCopyTo of another
 * stream. The runtime forwards each method to the native object. Sizes and offsets travel as
 * _LARGE_INTEGER and _ULARGE_INTEGER structs, and a failing HRESULT comes back as an exception.
 */
namespace WMPLib {
    using System;
    using System.Security;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    [TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport, Guid("EAF15742-EC6B-11D2-A746-00A0C905F36E"), ClassInterface(ClassInterfaceType.None)]
    public class WMPComponentStreamClass : IStream, WMPComponentStream {
        /// <summary>
        /// pv is declared as a single byte, out for reads and by reference for writes, so the
        /// native side receives the address of that one byte, with cb as the byte count. pcbRead
        /// and pcbWritten report how many bytes moved.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoteRead(out byte pv, [In] uint cb, out uint pcbRead);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoteWrite([In] ref byte pv, [In] uint cb, out uint pcbWritten);
        
        /// <summary>
        /// dlibMove is a signed offset, dwOrigin picks the base it is measured from, and the
        /// resulting position comes back in plibNewPosition.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoteSeek([In] _LARGE_INTEGER dlibMove, [In] uint dwOrigin, out _ULARGE_INTEGER plibNewPosition);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetSize([In] _ULARGE_INTEGER libNewSize);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoteCopyTo([In, MarshalAs(UnmanagedType.Interface)] WMPComponentStream pstm, [In] _ULARGE_INTEGER cb, out _ULARGE_INTEGER pcbRead, out _ULARGE_INTEGER pcbWritten);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Commit([In] uint grfCommitFlags);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Revert();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void LockRegion([In] _ULARGE_INTEGER libOffset, [In] _ULARGE_INTEGER cb, [In] uint dwLockType);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UnlockRegion([In] _ULARGE_INTEGER libOffset, [In] _ULARGE_INTEGER cb, [In] uint dwLockType);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Stat(out tagSTATSTG pstatstg, [In] uint grfStatFlag);
        
        /// <summary>
        /// Clone returns a second stream object through an out parameter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clone([Out, MarshalAs(UnmanagedType.Interface)] out WMPComponentStream ppstm);
    }
}
