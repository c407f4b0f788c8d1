/*
 * The coclass interface of SaveWizardClass: it joins SaveWizard_Dispatch, and through CoClass code
 * can write new SaveWizard() to create a SaveWizardClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("48903691-49CE-4B79-B112-AD56E12EA383"), CoClass(typeof(SaveWizardClass))]
    public interface SaveWizard : SaveWizard_Dispatch
    {
    }
}
