/*
 * Writes a project to XML and reads it back with XmlSerializer, in the forms the main window
 * calls: to a file, through a buffer into a stream, to a byte array, and from a file or a stream.
 * Engine's Serializer<T> works through ref parameters on an existing instance and reports its own
 * errors; here errors reach the caller, which shows them.
 */
using System.IO;
using System.Xml.Serialization;

namespace CalsaNex
{
    public static class Serializer<T>
    {
        public static void SerializeXML(T obj, string path)
        {
            using (FileStream fs = File.Create(path))
            {
                new XmlSerializer(typeof(T)).Serialize(fs, obj);
            }
        }

        /// <summary>
        /// Writes the XML into the buffer first and then copies it to the target stream, so the
        /// target is written only once the whole project has serialized.
        /// </summary>
        public static void SerializeXML(T obj, MemoryStream buffer, Stream target)
        {
            new XmlSerializer(typeof(T)).Serialize(buffer, obj);
            buffer.WriteTo(target);
        }

        public static byte[] GetSerializedByteArray(T obj)
        {
            using (MemoryStream ms = new MemoryStream())
            {
                new XmlSerializer(typeof(T)).Serialize(ms, obj);
                return ms.ToArray();
            }
        }

        public static T DeSerializeXML(string path)
        {
            using (FileStream fs = File.OpenRead(path))
            {
                return DeSerializeXML(fs);
            }
        }

        public static T DeSerializeXML(Stream stream)
        {
            return (T)new XmlSerializer(typeof(T)).Deserialize(stream);
        }
    }
}
