/*
 * Holds the run state of the Inventor driver as one part of a partial class: counters, collected
 * names and files, log and warning text, the source and target documents, the running Inventor
 * application and the progress callback. Every field here starts at its default (zero, false or
 * null) until other code of the class assigns it, so the lists must be created before use. The two
 * get-only properties have no initializer and can only be set in a constructor. The two static
 * fields are shared by every driver instance.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Inventor;
using System.Windows.Forms;
using System.Runtime;
using System.Windows;
using Engine;
using Microsoft.Win32;
using System.Security;

namespace InventorDriver
{
    public partial class InvDriver:IDisposable
    {
        protected int m_inventorVersion;
        protected bool m_isTwoLevelStructure;

        #region Properties

        /// <summary>
        /// Output project that was used to drive Inventor. It will be overwritten by a next driver procedure.
        /// </summary>
        public OutputInventor Project { get; }
        
        /// <summary>
        /// Indicates whether an Inventor model has printable errors
        /// </summary>
        public bool IsBuildErrors { get; }
        #endregion

        #region Fields
        internal List<string> ItemNames;

        internal bool ShowProgress;

        internal int ProcessedCount;
        internal UnitsOfMeasure Units;
        internal Dictionary<string, string> PropertyValues;
        internal string OutputFolder;
        internal List<string> FileList;
        /// <summary>
        /// Stays null until assigned, so any call through it needs a null check first; it takes a
        /// description and a percentage.
        /// </summary>
        internal DelGenerationProgress ProgressCallback;
        internal List<ComponentEntry> Occurrences;
        internal int BuildStep;
        /// <summary>
        /// Static, so one filter is shared by all instances; it receives each output field and
        /// returns a bool for it.
        /// </summary>
        internal static Func<IGenericOutputField, bool> OutputFieldFilter;
        internal static string DefaultExtension;
        /// <summary>
        /// These five counters begin at zero for each new instance.
        /// </summary>
        internal int ErrorCount;
        internal int WarningCount;
        internal int ExportedFileCount;
        internal int SkippedCount;
        internal int TotalCount;
        internal List<string> Warnings;
        internal bool IsDocumentOpen;
        internal Document SourceDocument;
        internal string ProjectName;
        internal string ProjectPath;
        internal Document TargetDocument;
        internal OutputInventor OutputProjectInstance;
        internal Inventor.Application InventorApp;
        internal bool IsCancelled;
        internal string ErrorMessage;
        internal bool IsCompleted;
        internal List<OutputItem> OutputItems;
        internal List<string> LogLines;
        internal string CurrentFile;
        internal StringBuilder LogBuilder;
        internal bool BuildHadErrors;
        internal string ReportPath;
        internal System.Windows.Window OwnerWindow;
        #endregion
    }
}
