/*
 * Finds an Office program's executable by reading the Windows App Paths registry entry for its
 * file name, first in the current user's hive and then in the local machine's. GetComponentPath
 * maps an OfficeComponent to that file name and calls RegistryUtils.GetRegistryValue, which reads
 * the subkey's default value. That call returns an empty string when the key, the subkey or the
 * value is absent, or when any exception is thrown. GetWordVersion turns Word's path into file
 * version details.
 */
using System;
using System.Diagnostics;
using System.IO;

namespace CydeVio.GeneralUtils
{
    public class OfficeUtils
    {
        #region Properties

        /// <summary>
        /// This path is relative to a hive, and each executable has its own subkey beneath it.
        /// </summary>
        private const string RegistryAppPath = @"Software\Microsoft\Windows\CurrentVersion\App Paths";

        #endregion //Properties

        #region Public Members

        /// <summary>
        /// Gets word version
        /// </summary>
        public static FileVersionInfo GetWordVersion()
        {
            // get office word installation path and verbose information 

            FileVersionInfo officeWordInfo;

            string wordInstallationPath =
                          GetComponentPath(OfficeUtils.OfficeComponent.Word);

            // check if path of office installation exists
            if (!String.IsNullOrEmpty(wordInstallationPath) &&
                                   File.Exists(wordInstallationPath))
            {
                // get the office verbose information
                officeWordInfo = FileVersionInfo.GetVersionInfo(wordInstallationPath);
            }
            else
            {
                // Null covers both an empty registry result and a path whose file does not exist
                // on disk.
                officeWordInfo = null;
            }

            return officeWordInfo;
        }

        /// <summary>
        /// Gets compenent path
        /// </summary>
        public static String GetComponentPath(OfficeComponent officeComponent)
        {

            // An enum value outside the four cases leaves this empty, and the registry lookup is
            // still made with the empty name.
            String componentName = String.Empty;
            switch (officeComponent)
            {
                case OfficeComponent.Word:
                    componentName = "winword.exe";
                    break;

                case OfficeComponent.Excel:
                    componentName = "excel.exe";
                    break;

                case OfficeComponent.PowerPoint:
                    componentName = "powerpnt.exe";
                    break;

                case OfficeComponent.Outlook:
                    componentName = "outlook.exe";
                    break;
            }

            // try user location
            String componentPath = RegistryUtils.GetRegistryValue(
                 Microsoft.Win32.RegistryHive.CurrentUser,
                 RegistryAppPath,
                 componentName,
                 String.Empty);

            // user installation path not found
            if (String.IsNullOrEmpty(componentPath))
            {
                // try machine location
                componentPath =
                     RegistryUtils.GetRegistryValue(
                             Microsoft.Win32.RegistryHive.LocalMachine,
                             RegistryAppPath,
                             componentName,
                             String.Empty);
            }
            // A per-user entry takes precedence over the machine-wide one, and the result is empty
            // when neither hive has one.
            return componentPath;
        }

        #endregion //Public Members

        #region Public Enumerations

        /// <summary>
        /// Word is 0, so default(OfficeComponent) selects Word.
        /// </summary>
        public enum OfficeComponent
        {
            Word = 0,
            Excel,
            PowerPoint,
            Outlook
        }

        #endregion //Public Enumerations
    }
}
