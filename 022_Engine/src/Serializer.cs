/*
 * Converts objects of type T to and from XML with XmlSerializer, through files, strings or
 * streams; the file methods go through SerializeXML and DeSerializeXML. Failures are shown with
 * KBMessage.ShowError rather than thrown, except in SerializeXML, which catches only
 * SerializationException. Each serializer is built from the runtime type of the instance passed
 * in, so deserializing needs an existing object of the expected type.
 */
using System;
using System.IO;
using System.Xml.Serialization;
using System.Runtime.Serialization;

namespace Engine
{
    public class Serializer<T>
    {
        public static void SerializeXMLToFile(ref T objToSerialize, string filePath)
        {
            Stream streamFile = null;
            try
            {
                streamFile = new MemoryStream();
                // SerializeXML swaps in its own MemoryStream through the ref parameter and closes
                // it. ToArray still returns a closed MemoryStream's bytes, and WriteAllBytes
                // creates or overwrites the file.
                Serializer<T>.SerializeXML(ref objToSerialize, ref streamFile);

                File.WriteAllBytes(filePath, ((MemoryStream)streamFile).ToArray());
            }
            catch (Exception exp)
            {
                KBMessage.ShowError(exp.Message, exp);
            }
            finally
            {
                if( streamFile != null)
                    streamFile.Dispose();
            }
        }
        public static void DeSerializeXMLFromFile(ref T objToSerialize, string filePath)
        {
            Stream streamFile = null;
            try
            {
                streamFile = File.OpenRead(filePath);
                Serializer<T>.DeSerializeXML(ref objToSerialize, ref streamFile);
                streamFile.Close();
            }
            catch (Exception exp)
            {
                KBMessage.ShowError(exp.Message, exp);
            }
            finally
            {
                if (streamFile != null)
                    streamFile.Dispose();
            }
        }

        /// <summary>
        /// Returns the XML text, or an empty string on failure.
        /// </summary>
        public static String SerializeXMLToString(ref T objToSerialize)
        {
            try
            {
                XmlSerializer serializer = new XmlSerializer(objToSerialize.GetType());
                StringWriter textWriter = new StringWriter();
                serializer.Serialize(textWriter, objToSerialize);
                return textWriter.ToString();
            }
            catch (Exception exp)
            {
                KBMessage.ShowError(exp.Message, exp);
            }

            return "";
        }
        /// <summary>
        /// The result arrives through objToSerialize, which is replaced only on success; the return
        /// value is always an empty string.
        /// </summary>
        public static String DeSerializeXMLFromString(ref T objToSerialize, string str)
        {
            try
            {
                XmlSerializer serializer = new XmlSerializer(objToSerialize.GetType());
                serializer = new XmlSerializer(objToSerialize.GetType());
                StringReader textReader = new StringReader(str);
                objToSerialize = (T)serializer.Deserialize(textReader);
            }
            catch (Exception exp)
            {
                KBMessage.ShowError(exp.Message, exp);
            }

            return "";
        }
       
        /// <summary>
        /// Replaces the passed stream with a new MemoryStream and always closes it. Other
        /// exceptions, such as XmlSerializer's InvalidOperationException, reach the caller.
        /// </summary>
        public static void SerializeXML(ref T objToSerialize, ref Stream streamFile)
        {
            try
            {
                streamFile = new MemoryStream();
                XmlSerializer serializer = new XmlSerializer(objToSerialize.GetType());
                serializer.Serialize(streamFile, objToSerialize);
            }
            catch (SerializationException exp)
            {
                KBMessage.ShowError(exp.Message, exp);
            }
            finally
            {
                streamFile.Close();
            }
        }
        /// <summary>
        /// Reads from the stream's current position and always closes it; on failure objToSerialize
        /// keeps its old value.
        /// </summary>
        public static void DeSerializeXML(ref T objToSerialize, ref Stream streamFile)
        {
            try
            {
                XmlSerializer serializer = new XmlSerializer(objToSerialize.GetType());

                objToSerialize = (T)serializer.Deserialize(streamFile);
            }
            catch (SerializationException exp)
            {
                KBMessage.ShowError(exp.Message, exp);
            }
            catch (Exception exp)
            {
                KBMessage.ShowError(exp.Message, exp);
            }
            finally
            {
                streamFile.Close();
            }
        }

    }
}
