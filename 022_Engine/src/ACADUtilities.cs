/*
 * Reads the parameter list from an AutoCAD drawing. When no application is supplied it attaches to
 * or starts AutoCAD, then opens the output's file. It asks the COM object behind IKBMaxInterface
 * for the parameters as one semicolon-separated string and turns consecutive name;value pairs into
 * ACADParameter objects. Returns null when AutoCAD cannot be obtained or has no active document.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using ACadComExtender.Interop;
using Autodesk.AutoCAD.Interop;

namespace Engine
{
  internal class ACADUtilities
  {
    public static ObservableCollection<ACADParameter> GetACADParameters(AcadApplication acadApp, IOutput output)
    {
                
      string parameterList = default(string); 

      if (acadApp == null)
      {
        acadApp = CreateACAD();
      }

      if (acadApp == null)
        return null;

      // Open the drawing and take the active document
      //   The boolean parameter in documents.open() is whether to open the file as Read-Only (True) or not (False)
      AcadDocument activeDocument = acadApp.Documents.Open(output.FilePath, false);
      activeDocument = acadApp.ActiveDocument;
      if(activeDocument == null)
        return null;

      //Get the list of parameters directly from ACAD
      object EltaLiaInterfaceObj = acadApp.GetInterfaceObject("ACadComExtender.EltaLiaInterface");
      IKBMaxInterface ig = (IKBMaxInterface)EltaLiaInterfaceObj;
      ig.ReadParameters(ref parameterList);                    
        
      /*
       * The parameters are passed back as a single string of name;value pairs
       * and are split into a 1D array.
       */
      string[] oneDsplitList = parameterList.Split(Convert.ToChar(";"));
      /*
       * Reading from the 1D array into a collection of ACADParameter objects.
       */
      ObservableCollection<ACADParameter> newUGPs = new ObservableCollection<ACADParameter>();
      // Steps two entries at a time and stops at Count - 2 so i + 1 stays in range. "W;10;H;20"
      // splits into four entries and yields W=10 and H=20. A trailing ";" adds an empty fifth
      // entry that is skipped, and an unpaired last name, as in "W;10;H", is dropped.
      for (int i = 0; i <= oneDsplitList.Count() - 2; i += 2)
      {
          ACADParameter newUGP = new ACADParameter();
          newUGP.FullName = oneDsplitList[i];
          // Name and FullName both receive the raw name from the list.
          newUGP.Name = oneDsplitList[i];
          newUGP.Value = oneDsplitList[i + 1];
          newUGPs.Add(newUGP);

      }

      return newUGPs;
    }

    public static AcadApplication CreateACAD()
    {
        AcadApplication _acad = null;
        try
        {
            // Attaches to an AutoCAD instance already registered as running; only if that throws
            // is a new one created, and if creation also fails the error is shown and null
            // returned.
            _acad = (AcadApplication)System.Runtime.InteropServices.Marshal.GetActiveObject("AutoCAD.Application.18");
        }
        catch (Exception)
        {
            try
            {
                _acad = (AcadApplication)Activator.CreateInstance(Type.GetTypeFromProgID("AutoCAD.Application.18"), true);
            }
            catch (Exception ex)
            {
                KBMessage.ShowError(Properties.Resources.ACADInstanceCreationFailed, ex);
                return null;
            }
        }

        // Made visible in both cases, whether attached or newly created.
        _acad.Visible = true;
        return _acad;
    }

  }

}
