/*
 * The coclass interface of CustomConditionsGroupInterfaceClass: it joins
 * CustomConditionsGroupInterface_Dispatch, and through CoClass code can write new
 * CustomConditionsGroupInterface() to create a CustomConditionsGroupInterfaceClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("1F554729-E9E1-4F93-B659-F0A6D20D2509"), CoClass(typeof(CustomConditionsGroupInterfaceClass))]
    public interface CustomConditionsGroupInterface : CustomConditionsGroupInterface_Dispatch
    {
    }
}
