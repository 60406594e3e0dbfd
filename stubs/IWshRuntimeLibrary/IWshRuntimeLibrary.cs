// STAND-IN: the Windows Script Host shell library (COM, IWshRuntimeLibrary) is not on this
// machine. This small managed replacement has only the members XIA Links calls. It really writes
// shortcut files and reads them back: .lnk in the Shell Link binary format (header, LinkInfo with
// the local target path, and the description, working folder, arguments and icon strings), .url
// as the INI text of an internet shortcut. Windows paths (backslashes) are accepted.
// Special folders live under $WSH_SPECIAL_FOLDERS, or else CommonApplicationData/IWshRuntimeLibrary,
// one sub-folder each (AllUsersDesktop, AllUsersPrograms, ...).
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace IWshRuntimeLibrary
{
    internal static class WshPath
    {
        public static string Local(string FilePath)
        {
            return Path.DirectorySeparatorChar == '\\' ? FilePath : FilePath.Replace('\\', Path.DirectorySeparatorChar);
        }
    }

    public class WshShell
    {
        public WshCollection SpecialFolders
        {
            get { return new WshCollection(); }
        }

        /// <summary>A WshURLShortcut for a .url path, else a WshShortcut; an existing file is read.</summary>
        public object CreateShortcut(string PathLink)
        {
            if (Path.GetExtension(PathLink).Equals(".url", StringComparison.OrdinalIgnoreCase))
            {
                return new WshURLShortcut(PathLink);
            }
            return new WshShortcut(PathLink);
        }
    }

    public class WshShellClass : WshShell
    {
    }

    public class WshCollection
    {
        public object Item(ref object Index)
        {
            string root = Environment.GetEnvironmentVariable("WSH_SPECIAL_FOLDERS");
            if (String.IsNullOrEmpty(root))
            {
                root = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "IWshRuntimeLibrary");
            }
            return Path.Combine(root, Index.ToString());
        }
    }

    public class WshURLShortcut
    {
        public string FullName { get; private set; }
        public string TargetPath { get; set; }

        public WshURLShortcut(string PathLink)
        {
            FullName = PathLink;
            TargetPath = "";
            if (File.Exists(WshPath.Local(PathLink)))
            {
                foreach (string line in File.ReadAllLines(WshPath.Local(PathLink)))
                {
                    if (line.StartsWith("URL=", StringComparison.OrdinalIgnoreCase)) TargetPath = line.Substring(4).Trim();
                }
            }
        }

        public void Save()
        {
            string file = WshPath.Local(FullName);
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(file)));
            File.WriteAllText(file, "[InternetShortcut]\r\nURL=" + TargetPath + "\r\n");
        }
    }

    public class WshShortcut
    {
        private const int HasLinkTargetIDList = 0x1, HasLinkInfo = 0x2, HasName = 0x4, HasRelativePath = 0x8,
            HasWorkingDir = 0x10, HasArguments = 0x20, HasIconLocation = 0x40, IsUnicode = 0x80;
        private static readonly byte[] LinkClsid = new Guid("00021401-0000-0000-C000-000000000046").ToByteArray();
        private int IconIndex;

        public string FullName { get; private set; }
        public string TargetPath { get; set; }
        public string Arguments { get; set; }
        public string WorkingDirectory { get; set; }
        public string Description { get; set; }
        public int WindowStyle { get; set; }

        /// <summary>"path,index" as the shell gives it; set as "path" or "path,index".</summary>
        public string IconLocation
        {
            get { return IconPath + "," + IconIndex; }
            set
            {
                int comma = value.LastIndexOf(',');
                int index;
                if (comma > 0 && int.TryParse(value.Substring(comma + 1), out index))
                {
                    IconPath = value.Substring(0, comma);
                    IconIndex = index;
                }
                else
                {
                    IconPath = value;
                    IconIndex = 0;
                }
            }
        }
        private string IconPath = "";

        public WshShortcut(string PathLink)
        {
            FullName = PathLink;
            TargetPath = Arguments = WorkingDirectory = Description = "";
            WindowStyle = 1;
            if (File.Exists(WshPath.Local(PathLink)))
            {
                Read(File.ReadAllBytes(WshPath.Local(PathLink)));
            }
        }

        private void Read(byte[] data)
        {
            var reader = new BinaryReader(new MemoryStream(data));
            if (reader.ReadInt32() != 0x4C) throw new InvalidDataException("Not a shell link: " + FullName);
            reader.ReadBytes(16);
            int flags = reader.ReadInt32();
            reader.ReadBytes(4 + 24 + 4);
            IconIndex = reader.ReadInt32();
            WindowStyle = reader.ReadInt32();
            reader.ReadBytes(12);
            if ((flags & HasLinkTargetIDList) != 0) reader.ReadBytes(reader.ReadUInt16());
            if ((flags & HasLinkInfo) != 0)
            {
                long start = reader.BaseStream.Position;
                int size = reader.ReadInt32();
                reader.ReadInt32();
                int infoFlags = reader.ReadInt32();
                reader.ReadInt32();
                int basePathOffset = reader.ReadInt32();
                if ((infoFlags & 1) != 0) TargetPath = ReadAnsi(data, (int)start + basePathOffset);
                reader.BaseStream.Position = start + size;
            }
            bool unicode = (flags & IsUnicode) != 0;
            if ((flags & HasName) != 0) Description = ReadString(reader, unicode);
            if ((flags & HasRelativePath) != 0)
            {
                string relative = ReadString(reader, unicode);
                if (TargetPath == "") TargetPath = relative;
            }
            if ((flags & HasWorkingDir) != 0) WorkingDirectory = ReadString(reader, unicode);
            if ((flags & HasArguments) != 0) Arguments = ReadString(reader, unicode);
            if ((flags & HasIconLocation) != 0) IconPath = ReadString(reader, unicode);
        }

        private static string ReadAnsi(byte[] data, int offset)
        {
            int end = Array.IndexOf(data, (byte)0, offset);
            return Encoding.UTF8.GetString(data, offset, end - offset);
        }

        private static string ReadString(BinaryReader reader, bool unicode)
        {
            int count = reader.ReadUInt16();
            return unicode ? Encoding.Unicode.GetString(reader.ReadBytes(count * 2)) : Encoding.UTF8.GetString(reader.ReadBytes(count));
        }

        public void Save()
        {
            var strings = new List<KeyValuePair<int, string>>
            {
                new KeyValuePair<int, string>(HasName, Description),
                new KeyValuePair<int, string>(HasWorkingDir, WorkingDirectory),
                new KeyValuePair<int, string>(HasArguments, Arguments),
                new KeyValuePair<int, string>(HasIconLocation, IconPath),
            };
            int flags = HasLinkInfo | IsUnicode;
            foreach (var s in strings) if (!String.IsNullOrEmpty(s.Value)) flags |= s.Key;

            var stream = new MemoryStream();
            var writer = new BinaryWriter(stream);
            writer.Write(0x4C);
            writer.Write(LinkClsid);
            writer.Write(flags);
            writer.Write(0x20);                 // FILE_ATTRIBUTE_ARCHIVE
            writer.Write(new byte[24]);         // creation, access and write times
            writer.Write(0);                    // file size
            writer.Write(IconIndex);
            writer.Write(WindowStyle);
            writer.Write(new byte[12]);         // hot key and reserved

            byte[] basePath = Encoding.UTF8.GetBytes(TargetPath ?? "");
            const int headerSize = 0x1C, volumeIdSize = 0x11;
            int basePathOffset = headerSize + volumeIdSize;
            int suffixOffset = basePathOffset + basePath.Length + 1;
            writer.Write(suffixOffset + 1);     // LinkInfoSize
            writer.Write(headerSize);
            writer.Write(1);                    // VolumeIDAndLocalBasePath
            writer.Write(headerSize);           // VolumeIDOffset
            writer.Write(basePathOffset);
            writer.Write(0);                    // no network path
            writer.Write(suffixOffset);
            writer.Write(volumeIdSize);
            writer.Write(3);                    // DRIVE_FIXED
            writer.Write(0);                    // serial number
            writer.Write(0x10);                 // label offset
            writer.Write((byte)0);              // empty label
            writer.Write(basePath);
            writer.Write((byte)0);
            writer.Write((byte)0);              // empty common path suffix

            foreach (var s in strings)
            {
                if ((flags & s.Key) == 0) continue;
                writer.Write((ushort)s.Value.Length);
                writer.Write(Encoding.Unicode.GetBytes(s.Value));
            }
            writer.Write(0);                    // terminal block

            string file = WshPath.Local(FullName);
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(file)));
            File.WriteAllBytes(file, stream.ToArray());
        }
    }
}
