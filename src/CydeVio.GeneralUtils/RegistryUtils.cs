using System;
using Microsoft.Win32;

namespace CydeVio.GeneralUtils
{
    public class RegistryUtils
    {
        /// <summary>
        /// Get value from registry
        /// </summary>       
        public static String GetRegistryValue(
                                      RegistryHive hive,
                                      String key,
                                      String subKey,
                                      String valueKey)
        {
            // open the base key of the given hive on this machine and the key passed
            // (OpenRemoteBaseKey with no machine name is not implemented on Mono)
            using (RegistryKey regKey =
                        RegistryKey.OpenBaseKey(
                                  hive,
                                  RegistryView.Default).OpenSubKey(key))
            {
                // Stays empty whenever the key or sub-key is absent, so callers only ever check
                // for empty.
                String keyValue = String.Empty;

                // attempt to open the key passed
                try
                {
                    // if exists
                    if (regKey != null)
                    {
                        // access sub-key value
                        using (RegistryKey tmpKey =
                            regKey.OpenSubKey(subKey))
                        {
                            // Any exception from reading or converting the value is swallowed below,
                            // and the result stays empty.
                            if (tmpKey != null)
                                keyValue = tmpKey.GetValue(valueKey).ToString();
                        }

                    }
                }
                catch (Exception)
                {

                }

                // Never returns null on the paths shown: absence and read failures both give an
                // empty string.
                return keyValue;
            }
        }
    }
}
