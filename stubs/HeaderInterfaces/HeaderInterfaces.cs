// Stand-in for the HeaderInterfaces wrapper over the Windows Media Format SDK (wmvcore.dll): the
// members 008 WindowsMedia (HeaderFunctions) calls. There is no wmvcore.dll here, so the metadata
// editor reads the ASF header of the file itself: the Content Description object (Title, Author,
// Copyright, Description, Rating), the Extended Content Description object, and the Metadata and
// Metadata Library objects of the Header Extension (attributes of stream 0 and of the other streams).
// Writing is not done: AddScript keeps the scripts in memory and Flush does not write them to the file.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;
using Microsoft.VisualBasic.CompilerServices;

namespace HeaderInterfaces
{
    public enum WMT_ATTR_DATATYPE
    {
        WMT_TYPE_DWORD = 0,
        WMT_TYPE_STRING = 1,
        WMT_TYPE_BINARY = 2,
        WMT_TYPE_BOOL = 3,
        WMT_TYPE_QWORD = 4,
        WMT_TYPE_WORD = 5,
        WMT_TYPE_GUID = 6
    }

    public interface IWMMetadataEditor
    {
        void Open(string pwszFilename);
        void Close();
        void Flush();
    }

    public interface IWMHeaderInfo3
    {
        /// <summary>Number of attributes of the stream (0: the file's own). A stream the file lacks gives ArgumentException.</summary>
        void GetAttributeCount(ushort wStreamNum, out ushort pcAttributes);

        /// <summary>With pwszName and pValue Nothing, gives only the sizes: the name's length in characters
        /// with its closing null, the value's in bytes. Otherwise gives the name (closed by a null) and
        /// fills pValue.</summary>
        void GetAttributeByIndex(ushort wIndex, ref ushort pwStreamNum, ref string pwszName, ref ushort pcchNameLen,
            out WMT_ATTR_DATATYPE pType, byte[] pValue, ref ushort pcbLength);

        void AddScript(string pwszType, string pwszCommand, ulong cnsScriptTime);
    }

    [StandardModule]
    public static class WMFSDKFunctions
    {
        /// <summary>Makes a metadata editor; gives the HRESULT (0).</summary>
        public static uint WMCreateEditor(out IWMMetadataEditor ppEditor)
        {
            ppEditor = new MetadataEditor();
            return 0;
        }
    }

    internal class HeaderAttribute
    {
        internal ushort Stream;
        internal string Name;
        internal WMT_ATTR_DATATYPE Type;
        internal byte[] Value;
    }

    internal class MetadataEditor : IWMMetadataEditor, IWMHeaderInfo3
    {
        private const int E_FAIL = unchecked((int)0x80004005);
        private static readonly Guid HeaderObject = new Guid("75B22630-668E-11CF-A6D9-00AA0062CE6C");
        private static readonly Guid ContentDescription = new Guid("75B22633-668E-11CF-A6D9-00AA0062CE6C");
        private static readonly Guid ExtendedContentDescription = new Guid("D2D0A440-E307-11D2-97F0-00A0C95EA850");
        private static readonly Guid StreamProperties = new Guid("B7DC0791-A9B7-11CF-8EE6-00C00C205365");
        private static readonly Guid HeaderExtension = new Guid("5FBF03B5-A92E-11CF-8EE3-00C00C205365");
        private static readonly Guid ExtendedStreamProperties = new Guid("14E6A5CB-C672-4332-8399-A96952065B5A");
        private static readonly Guid Metadata = new Guid("C5F8CBEA-5BAF-4877-8467-AA8C44FA4CCA");
        private static readonly Guid MetadataLibrary = new Guid("44231C94-9498-49D1-A141-1D134E457054");
        private static readonly string[] ContentDescriptionNames = { "Title", "Author", "Copyright", "Description", "Rating" };

        private string mPath;
        private readonly List<HeaderAttribute> mAttributes = new List<HeaderAttribute>();
        private readonly HashSet<ushort> mStreams = new HashSet<ushort>();
        private readonly List<KeyValuePair<ulong, string[]>> mScripts = new List<KeyValuePair<ulong, string[]>>();

        public void Open(string pwszFilename)
        {
            if (mPath != null) throw new COMException("The editor already has a file open.", E_FAIL);
            byte[] header;
            using (var file = new FileStream(pwszFilename, FileMode.Open, FileAccess.Read, FileShare.Read))
            {
                var start = new byte[30];
                if (file.Read(start, 0, 30) != 30 || ReadGuid(start, 0) != HeaderObject)
                    throw new COMException("The file is not an ASF (Windows Media) file: " + pwszFilename, E_FAIL);
                long size = (long)BitConverter.ToUInt64(start, 16);
                if (size < 30 || size > file.Length || size > int.MaxValue)
                    throw new COMException("The ASF header of the file is damaged: " + pwszFilename, E_FAIL);
                header = new byte[size];
                Array.Copy(start, header, 30);
                int read = 30;
                while (read < size)
                {
                    int n = file.Read(header, read, (int)size - read);
                    if (n <= 0) throw new COMException("The ASF header of the file is cut short: " + pwszFilename, E_FAIL);
                    read += n;
                }
            }
            mStreams.Add(0);
            try
            {
                ReadObjects(header, 30, header.Length);
            }
            catch (Exception ex) when (ex is ArgumentException || ex is IndexOutOfRangeException)
            {
                throw new COMException("The ASF header of the file is damaged: " + pwszFilename, E_FAIL);
            }
            mPath = pwszFilename;
        }

        public void Close()
        {
            mPath = null;
            mAttributes.Clear();
            mStreams.Clear();
            mScripts.Clear();
        }

        /// <summary>Writing is not done by this stand-in: the scripts added are dropped.</summary>
        public void Flush()
        {
            CheckOpen();
            mScripts.Clear();
        }

        public void GetAttributeCount(ushort wStreamNum, out ushort pcAttributes)
        {
            CheckOpen();
            if (!mStreams.Contains(wStreamNum)) throw new ArgumentException("The file has no stream " + wStreamNum + ".", "wStreamNum");
            pcAttributes = (ushort)OfStream(wStreamNum).Count;
        }

        public void GetAttributeByIndex(ushort wIndex, ref ushort pwStreamNum, ref string pwszName, ref ushort pcchNameLen,
            out WMT_ATTR_DATATYPE pType, byte[] pValue, ref ushort pcbLength)
        {
            CheckOpen();
            if (!mStreams.Contains(pwStreamNum)) throw new ArgumentException("The file has no stream " + pwStreamNum + ".", "pwStreamNum");
            List<HeaderAttribute> attributes = OfStream(pwStreamNum);
            if (wIndex >= attributes.Count) throw new ArgumentException("There is no attribute " + wIndex + ".", "wIndex");
            HeaderAttribute attribute = attributes[wIndex];
            pType = attribute.Type;
            if (pwszName != null)
            {
                if (pcchNameLen < attribute.Name.Length + 1) throw new ArgumentException("The name buffer is too small.", "pcchNameLen");
                pwszName = attribute.Name + "\0";
            }
            pcchNameLen = (ushort)(attribute.Name.Length + 1);
            if (pValue != null)
            {
                if (pValue.Length < attribute.Value.Length) throw new ArgumentException("The value buffer is too small.", "pValue");
                Array.Copy(attribute.Value, pValue, attribute.Value.Length);
            }
            pcbLength = (ushort)attribute.Value.Length;
        }

        public void AddScript(string pwszType, string pwszCommand, ulong cnsScriptTime)
        {
            CheckOpen();
            mScripts.Add(new KeyValuePair<ulong, string[]>(cnsScriptTime, new[] { pwszType, pwszCommand }));
        }

        private void CheckOpen()
        {
            if (mPath == null) throw new COMException("The editor has no file open.", E_FAIL);
        }

        private List<HeaderAttribute> OfStream(ushort stream)
        {
            return mAttributes.FindAll(a => a.Stream == stream);
        }

        #region ASF header

        private static Guid ReadGuid(byte[] data, int offset)
        {
            var bytes = new byte[16];
            Array.Copy(data, offset, bytes, 0, 16);
            return new Guid(bytes);
        }

        private static string ReadString(byte[] data, int offset, int byteCount)
        {
            return Encoding.Unicode.GetString(data, offset, byteCount).TrimEnd('\0');
        }

        /// <summary>The value bytes as the SDK gives them: strings in UTF-16 closed by a null, BOOL in four bytes.</summary>
        private static byte[] Value(WMT_ATTR_DATATYPE type, byte[] data, int offset, int length)
        {
            if (type == WMT_ATTR_DATATYPE.WMT_TYPE_STRING)
                return Encoding.Unicode.GetBytes(ReadString(data, offset, length) + "\0");
            if (type == WMT_ATTR_DATATYPE.WMT_TYPE_BOOL)
            {
                bool on = false;
                for (int i = 0; i < length; i++) on |= data[offset + i] != 0;
                return BitConverter.GetBytes(on ? 1 : 0);
            }
            var value = new byte[length];
            Array.Copy(data, offset, value, 0, length);
            return value;
        }

        /// <summary>ASF value types (0 string, 1 bytes, 2 BOOL, 3 DWORD, 4 QWORD, 5 WORD, 6 GUID) as the SDK's.</summary>
        private static WMT_ATTR_DATATYPE TypeOf(int asfType)
        {
            switch (asfType)
            {
                case 0: return WMT_ATTR_DATATYPE.WMT_TYPE_STRING;
                case 2: return WMT_ATTR_DATATYPE.WMT_TYPE_BOOL;
                case 3: return WMT_ATTR_DATATYPE.WMT_TYPE_DWORD;
                case 4: return WMT_ATTR_DATATYPE.WMT_TYPE_QWORD;
                case 5: return WMT_ATTR_DATATYPE.WMT_TYPE_WORD;
                case 6: return WMT_ATTR_DATATYPE.WMT_TYPE_GUID;
                default: return WMT_ATTR_DATATYPE.WMT_TYPE_BINARY;
            }
        }

        private void Add(ushort stream, string name, WMT_ATTR_DATATYPE type, byte[] value)
        {
            mStreams.Add(stream);
            mAttributes.Add(new HeaderAttribute { Stream = stream, Name = name, Type = type, Value = value });
        }

        /// <summary>
        /// Only attributes stored in the Content Description, Extended Content Description,
        /// Metadata and Metadata Library objects are listed, each under the stream its object
        /// names. The Windows Media Format SDK also reports attributes it derives from other header
        /// objects, such as Duration, Bitrate and Seekable from the File Properties object, and
        /// this editor does not derive them.
        /// </summary>
        private void ReadObjects(byte[] data, int offset, int end)
        {
            while (offset + 24 <= end)
            {
                Guid id = ReadGuid(data, offset);
                long size = (long)BitConverter.ToUInt64(data, offset + 16);
                if (size < 24 || offset + size > end) throw new ArgumentException("object size");
                int body = offset + 24;
                int bodyEnd = (int)(offset + size);
                if (id == ContentDescription) ReadContentDescription(data, body);
                else if (id == ExtendedContentDescription) ReadExtendedContentDescription(data, body);
                else if (id == StreamProperties) mStreams.Add((ushort)(BitConverter.ToUInt16(data, body + 48) & 0x7F));
                else if (id == ExtendedStreamProperties) mStreams.Add(BitConverter.ToUInt16(data, body + 48));
                else if (id == HeaderExtension) ReadObjects(data, body + 22, bodyEnd);
                else if (id == Metadata || id == MetadataLibrary) ReadMetadata(data, body);
                offset = bodyEnd;
            }
        }

        private void ReadContentDescription(byte[] data, int offset)
        {
            var lengths = new int[5];
            for (int i = 0; i < 5; i++) lengths[i] = BitConverter.ToUInt16(data, offset + 2 * i);
            int at = offset + 10;
            for (int i = 0; i < 5; i++)
            {
                if (lengths[i] > 0)
                {
                    string text = ReadString(data, at, lengths[i]);
                    if (text.Length > 0) Add(0, ContentDescriptionNames[i], WMT_ATTR_DATATYPE.WMT_TYPE_STRING, Encoding.Unicode.GetBytes(text + "\0"));
                }
                at += lengths[i];
            }
        }

        private void ReadExtendedContentDescription(byte[] data, int offset)
        {
            int count = BitConverter.ToUInt16(data, offset);
            int at = offset + 2;
            for (int i = 0; i < count; i++)
            {
                int nameLength = BitConverter.ToUInt16(data, at);
                string name = ReadString(data, at + 2, nameLength);
                at += 2 + nameLength;
                WMT_ATTR_DATATYPE type = TypeOf(BitConverter.ToUInt16(data, at));
                int valueLength = BitConverter.ToUInt16(data, at + 2);
                Add(0, name, type, Value(type, data, at + 4, valueLength));
                at += 4 + valueLength;
            }
        }

        private void ReadMetadata(byte[] data, int offset)
        {
            int count = BitConverter.ToUInt16(data, offset);
            int at = offset + 2;
            for (int i = 0; i < count; i++)
            {
                ushort stream = BitConverter.ToUInt16(data, at + 2);
                int nameLength = BitConverter.ToUInt16(data, at + 4);
                WMT_ATTR_DATATYPE type = TypeOf(BitConverter.ToUInt16(data, at + 6));
                int valueLength = (int)BitConverter.ToUInt32(data, at + 8);
                string name = ReadString(data, at + 12, nameLength);
                Add(stream, name, type, Value(type, data, at + 12 + nameLength, valueLength));
                at += 12 + nameLength + valueLength;
            }
        }

        #endregion
    }
}
