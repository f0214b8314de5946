/*
 * Declares the COM interop types for a media player XML parser. The first is an enumeration of
 * four ways to write names. The second is a ComImport class whose methods are all extern with
 * InternalCall, so the runtime forwards each call to the COM object registered under the class's
 * GUID instead of running managed code. The ClassInterface value 0 (ClassInterfaceType.None) means
 * no class interface is generated, so callers reach the object through the IWMPXMLParser and
 * WMPXMLParser interfaces it implements. Many methods return their results through ref parameters,
 * marshaled as BSTR strings or COM interface pointers. ParseData, ParseFile and ParseStream take
 * input as a string, a file name or a component stream.
 */
namespace WMPLib
{

  /// <summary>
  /// WMP_WRITENAMES_TYPE enumeration 
  /// </summary>
  public enum WMP_WRITENAMES_TYPE
  {
    /// <summary>
    /// Each value is set explicitly because the integer, not the member name, is what crosses the
    /// COM boundary. Renumbering or reordering any member would change which mode the native side
    /// receives. Zero is the default value of any enum, so an uninitialised WMP_WRITENAMES_TYPE
    /// field or variable reads as CD_BY_TOC.
    /// </summary>
    WMP_WRITENAMES_TYPE_CD_BY_TOC = 0,
    /// <summary>
    /// Value 1 selects the CD mode keyed by content ID. Because the number is explicit, an int of 1
    /// received from native code and cast to this enum maps back to this member no matter where it
    /// sits in the declaration.
    /// </summary>
    WMP_WRITENAMES_TYPE_CD_BY_CONTENT_ID = 1,
    /// <summary>
    /// Value 2 is the CD mode named MDQCD, and the name is kept exactly as declared. Its position
    /// between the two other CD modes and the DVD mode matters only for readability, since the
    /// explicit 2 fixes its meaning.
    /// </summary>
    WMP_WRITENAMES_TYPE_CD_BY_MDQCD = 2,
    /// <summary>
    /// Value 3 is the only member that names a DVD rather than a CD. C# allows any int outside 0 to
    /// 3 to be cast to this enum without an error. Code that switches on these values therefore
    /// needs a default branch rather than assuming one of the four members always arrives.
    /// </summary>
    WMP_WRITENAMES_TYPE_DVD_BY_DVDID = 3,
  }
  
  /// <summary>
  /// WMPXMLParserClass class 
  /// </summary>
  [System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.TypeLibType((short) 0x2), System.Runtime.InteropServices.Guid("D21C0432-07CD-11d3-BD3F-00C04F6EA5AE"), System.Runtime.InteropServices.ClassInterface((short) 0x0)]
  public class WMPXMLParserClass : WMPLib.IWMPXMLParser, WMPLib.WMPXMLParser
  {
    /// <summary>
    /// get_name method 
    /// </summary>
    /// <returns>pVal parameter (Type: BSTR)</returns>
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [System.Runtime.CompilerServices.SpecialName]
    public virtual extern string get_name();

    /// <summary>
    /// set_name method 
    /// </summary>
    /// <param name="pVal">Type: const ushort*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    [System.Runtime.CompilerServices.SpecialName]
    public virtual extern void set_name([System.Runtime.InteropServices.In] ref ushort pVal);

    /// <summary>
    /// CompareName method 
    /// </summary>
    /// <param name="pwszCompareName">Type: const ushort*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern int CompareName([System.Runtime.InteropServices.In] ref ushort pwszCompareName);

    /// <summary>
    /// GetElement method 
    /// </summary>
    /// <param name="nIndex">Type: int</param>
    /// <param name="ppElement">Type: IWMPXMLElement**</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void GetElement([System.Runtime.InteropServices.In] int nIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref WMPLib.IWMPXMLElement ppElement);

    /// <summary>
    /// RemoveElement method 
    /// </summary>
    /// <param name="nIndex">Type: int</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void RemoveElement([System.Runtime.InteropServices.In] int nIndex);

    /// <summary>
    /// AddElement method 
    /// </summary>
    /// <param name="pElement">Type: IWMPXMLElement*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void AddElement([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] WMPLib.IWMPXMLElement pElement);

    /// <summary>
    /// InsertElement method 
    /// </summary>
    /// <param name="nIndex">Type: int</param>
    /// <param name="pElement">Type: IWMPXMLElement*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void InsertElement([System.Runtime.InteropServices.In] int nIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] WMPLib.IWMPXMLElement pElement);

    /// <summary>
    /// GetAttribute method 
    /// </summary>
    /// <param name="nIndex">Type: int</param>
    /// <param name="ppAttribute">Type: IWMPXMLAttribute**</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void GetAttribute([System.Runtime.InteropServices.In] int nIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref WMPLib.IWMPXMLAttribute ppAttribute);

    /// <summary>
    /// GetNamedAttribute method 
    /// </summary>
    /// <param name="pwszName">Type: const ushort*</param>
    /// <param name="ppAttribute">Type: IWMPXMLAttribute**</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void GetNamedAttribute(ref ushort pwszName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref WMPLib.IWMPXMLAttribute ppAttribute);

    /// <summary>
    /// GetNamedAttributeIndex method 
    /// </summary>
    /// <param name="pwszName">Type: const ushort*</param>
    /// <param name="pnIndex">Type: int*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void GetNamedAttributeIndex(ref ushort pwszName, ref int pnIndex);

    /// <summary>
    /// RemoveAttribute method 
    /// </summary>
    /// <param name="nIndex">Type: int</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void RemoveAttribute([System.Runtime.InteropServices.In] int nIndex);

    /// <summary>
    /// AddAttribute method 
    /// </summary>
    /// <param name="pAttribute">Type: IWMPXMLAttribute*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void AddAttribute([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] WMPLib.IWMPXMLAttribute pAttribute);

    /// <summary>
    /// InsertAttribute method 
    /// </summary>
    /// <param name="nIndex">Type: int</param>
    /// <param name="pAttribute">Type: IWMPXMLAttribute*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void InsertAttribute([System.Runtime.InteropServices.In] int nIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] WMPLib.IWMPXMLAttribute pAttribute);

    /// <summary>
    /// GetPI method 
    /// </summary>
    /// <param name="nIndex">Type: int</param>
    /// <param name="pbstrPITarget">Type: BSTR*</param>
    /// <param name="pbstrPIText">Type: BSTR*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void GetPI([System.Runtime.InteropServices.In] int nIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pbstrPITarget, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pbstrPIText);

    /// <summary>
    /// GetNamedPI method 
    /// </summary>
    /// <param name="bstrPITarget">Type: BSTR</param>
    /// <param name="pbstrPIText">Type: BSTR*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void GetNamedPI([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrPITarget, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pbstrPIText);

    /// <summary>
    /// CreateElement method 
    /// </summary>
    /// <param name="bstrTagName">Type: BSTR</param>
    /// <param name="ppElement">Type: IWMPXMLElement**</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void CreateElement([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrTagName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref WMPLib.IWMPXMLElement ppElement);

    /// <summary>
    /// CreateAttribute method 
    /// </summary>
    /// <param name="bstrName">Type: BSTR</param>
    /// <param name="ppAttribute">Type: IWMPXMLAttribute**</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void CreateAttribute([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref WMPLib.IWMPXMLAttribute ppAttribute);

    /// <summary>
    /// GetParseError method 
    /// </summary>
    /// <param name="ppParseError">Type: IWMPXMLParseError**</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void GetParseError([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref WMPLib.IWMPXMLParseError ppParseError);

    /// <summary>
    /// getLine method 
    /// </summary>
    /// <param name="nIndex">Type: int</param>
    /// <param name="pbstrLine">Type: BSTR*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void getLine([System.Runtime.InteropServices.In] int nIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pbstrLine);

    /// <summary>
    /// ParseData method 
    /// </summary>
    /// <param name="bstrData">Type: BSTR</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void ParseData([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrData);

    /// <summary>
    /// ParseFile method 
    /// </summary>
    /// <param name="bstrFilename">Type: BSTR</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void ParseFile([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrFilename);

    /// <summary>
    /// ParseStream method 
    /// </summary>
    /// <param name="pStream">Type: _WMPComponentStream*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void ParseStream([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] WMPLib.WMPComponentStream pStream);

    /// <summary>
    /// SaveData method 
    /// </summary>
    /// <param name="pbstrData">Type: BSTR*</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void SaveData([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pbstrData);

    /// <summary>
    /// SaveFile method 
    /// </summary>
    /// <param name="bstrFilename">Type: BSTR</param>
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    public virtual extern void SaveFile([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrFilename);
  }
}
