/*
 * Gives the picker a creatable interface type: through CoClass, C# code can write new
 * CategoriesPicker() and receive a CategoriesPickerClass created through COM.
 */
namespace EvviZa
{
    using System;
    using System.Reflection;
    using System.Runtime.InteropServices;

    [ComImport, Guid("4F821C4D-C8A2-4173-A3CB-6C7E75F5B421"), CoClass(typeof(CategoriesPickerClass)), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FCanCreate), DefaultMember("connectionString")]
    public interface CategoriesPicker : _CategoriesPicker, _CategoriesPickerEvents_Event
    {
    }
}
