/*
 * Converts a document to .doc or .docx by driving Word through late-bound COM calls made via
 * reflection. Both public methods pass a save-format code to one private routine, which starts
 * Word hidden, opens the source, upgrades it when the target is .docx, saves it under the
 * destination path and closes it. Word is quit in a finally block, so a failed open or save does
 * not leave it running.
 */
namespace CydeVio.DocxConverter
{
    using System;
    using System.Reflection;

    public class DocxConverter
    {
        /// <summary>
        /// Word save-format codes handed to SaveAs2: 0 is the legacy Word document format, 16 the
        /// default .docx format.
        /// </summary>
        public const int wdFormatDocument = 0;
        public const int wdFormatDocumentDefault = 16;

        public static void ConvertToDoc(string filePath, string destinationPath)
        {
            ConvertToWordFormat(filePath, destinationPath, wdFormatDocument);
        }


        public static void ConvertToDocx(string filePath, string destinationPath)
        {
            ConvertToWordFormat(filePath, destinationPath, wdFormatDocumentDefault);
        }

        private static void ConvertToWordFormat(string filePath, string destinationPath, int wordFormatCode)
        {
            // A relative path to LoadFrom resolves against the current directory, so the interop
            // DLL must sit there.
            Assembly assembly = Assembly.LoadFrom("Microsoft.Office.Interop.Word14.dll");

            Type ApplicationClass = assembly.GetType("Microsoft.Office.Interop.Word.ApplicationClass");

            object word = Activator.CreateInstance(ApplicationClass);

            try
            {
                // Hide Word - I don't like popups
                ApplicationClass.InvokeMember("Visible", BindingFlags.SetProperty, null, word, new object[] { false });

                // Open document we want to convert. This part gets kinda confusing...
                object wordDocuments = ApplicationClass.InvokeMember("Documents", BindingFlags.GetProperty, null, word, null);

                Type wordDocumentsType = wordDocuments.GetType();
                
                // Missing.Value makes COM use each optional argument's default, so Open gets the
                // path plus fourteen defaults.
                object nullParameter = System.Reflection.Missing.Value;                       
                object[] openParameters = new object[] { filePath, nullParameter, nullParameter, nullParameter, 
                    nullParameter, nullParameter, nullParameter, nullParameter, nullParameter, nullParameter, 
                    nullParameter, nullParameter, nullParameter, nullParameter, nullParameter };

                object wordDocument = wordDocumentsType.InvokeMember("Open", BindingFlags.InvokeMethod, null, wordDocuments, openParameters);


                // Only a .docx target first runs Convert on the opened document.
                if (wordFormatCode == wdFormatDocumentDefault)
                {
                    wordDocument.GetType().InvokeMember("Convert", BindingFlags.InvokeMethod, null, wordDocument, new object[] { });
                }


                // Only the file name and format are passed, and SaveAs2 uses defaults for the
                // rest.
                object[] convertParameters = { destinationPath, wordFormatCode };
                wordDocument.GetType().InvokeMember("SaveAs2", BindingFlags.InvokeMethod, null, wordDocument, convertParameters);


                // Close Document
                wordDocument.GetType().InvokeMember("Close", BindingFlags.InvokeMethod, null, wordDocument, new object[] { });

            }
            finally
            {
                // Close Word
                ApplicationClass.InvokeMember("Quit", BindingFlags.InvokeMethod, null, word, new object[] { });
            }
        }
    }
}
