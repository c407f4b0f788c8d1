/*
 * Writes an object of type T to a file as DataContract XML, and reads one back from XML text.
 * Reading takes a string rather than a path, so the caller loads the file contents first.
 */
using System.IO;
using System.Xml;
using System.Runtime.Serialization;

namespace CalsaNex
{
    internal static class GenericDataContractSerializer<T>
    {
        public static void WriteObject(T outputObject, string outputFile)
        {
            // FileMode.Create replaces any existing file of that name.
            using (FileStream outputFileStream = new FileStream(outputFile, FileMode.Create))
            {
                DataContractSerializer dcs = new DataContractSerializer(typeof(T));
                dcs.WriteObject(outputFileStream, outputObject);
            }
        }

        public static T ReadObject(string objectData)
        {
            T objectFromXml = default(T);

            using (StringReader stringReader = new StringReader(objectData))
            {
                XmlTextReader xtr = new XmlTextReader(stringReader);
                // A null resolver keeps the reader from fetching external DTDs or entities.
                xtr.XmlResolver = null;
                DataContractSerializer dcs = new DataContractSerializer(typeof(T));
                // Passing true for verifyObjectName makes the reader check that the root element
                // matches T's data contract name; a mismatch throws SerializationException.
                objectFromXml = (T)dcs.ReadObject(xtr, true);
                xtr.Close();
            }
            return objectFromXml;
        }
    }
}
