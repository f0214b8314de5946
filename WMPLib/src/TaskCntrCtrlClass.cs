/*
 * Declares a creatable COM class. Constructing it makes the runtime create the native object for
 * the Guid, and Activate is forwarded to that object through its interface.
 */
namespace WMPLib {
    using System;
    using System.Security;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    [Guid("395BF287-6477-495F-8427-2C09A23C3248")]
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class TaskCntrCtrlClass : ITaskCntrCtrl, TaskCntrCtrl {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Activate();
    }
}
