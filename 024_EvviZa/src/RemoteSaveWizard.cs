/*
 * The coclass interface of RemoteSaveWizardClass: it joins RemoteSaveWizard_Dispatch, and through
 * CoClass code can write new RemoteSaveWizard() to create a RemoteSaveWizardClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("E4CC2517-5C55-429E-B792-BB88F848977E"), CoClass(typeof(RemoteSaveWizardClass))]
    public interface RemoteSaveWizard : RemoteSaveWizard_Dispatch
    {
    }
}
