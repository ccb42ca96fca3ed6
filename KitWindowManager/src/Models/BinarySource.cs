/*
 * Base for classes that persist themselves as BinaryFormatter bytes. SaveToDisk writes the bytes
 * of the current instance, and the static Load methods read a file or byte array back into a T.
 * Reading goes through a binder that limits which types may be created, and failures are wrapped
 * in ArgumentException with the cause attached. A derived class passes itself as T, as Profiles
 * does, and the new() constraint lets Load return a fresh instance.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;

namespace KitWindowManager.Models
{
    [Serializable()]
    public class BinarySource<T> where T : new()
    {
        #region Methods

        public static T Load(string fileName)
        {
            if (string.IsNullOrEmpty(fileName))
            {
                throw new ArgumentNullException("No se informó el nombre del archivo");
            }
            // A missing file is not an error: a new T with default values is returned, so a first
            // run starts empty.
            if (!File.Exists(fileName))
            {
                return new T();
            }
            return Load(File.ReadAllBytes(fileName));
        }

        public static T Load(byte[] data)
        {
            if (data == null)
            {
                throw new ArgumentNullException("No se enviarón datos");
            }
            try
            {
                BinaryFormatter formatter = new BinaryFormatter { Binder = new OwnTypesBinder() };
                using (MemoryStream stream = new MemoryStream(data))
                {
                    // A type refused by the binder surfaces here as an ArgumentException.
                    return (T)formatter.Deserialize(stream);
                }
            }
            catch (Exception e)
            {
                throw new ArgumentException($"Contenido inválido de '{data}'", e);
            }
        }

        public void SaveToDisk(string fileName)
        {
            if (string.IsNullOrEmpty(fileName))
            {
                throw new ArgumentNullException("No se informó el nombre del archivo");
            }
            try
            {
                // AsJsonBytes produces BinaryFormatter output, the same format Load reads back.
                var data = AsJsonBytes();
                File.WriteAllBytes(fileName, data);
            }
            catch (Exception e)
            {
                throw new ArgumentException($"Contenido inválido de '{fileName}'", e);
            }
        }

        public byte[] AsJsonBytes()
        {
            try
            {
                BinaryFormatter formatter = new BinaryFormatter();
                using (MemoryStream stream = new MemoryStream())
                {
                    formatter.Serialize(stream, this);
                    stream.Seek(0, SeekOrigin.Begin);
                    return stream.ToArray();
                }
            }
            catch (Exception e)
            {
                throw new ArgumentException($"Serializando '{this}'", e);
            }
        }

        #endregion

        /// <summary>
        /// Lets the formatter make only the types of T's own library and lists of them, so a
        /// file that names any other type is refused.
        /// </summary>
        private sealed class OwnTypesBinder : SerializationBinder
        {
            /// <summary>
            /// With throwOnError set to true, Type.GetType fails here on an unknown type. For
            /// List&lt;X&gt; the check applies to X, and any other type is checked as itself. T
            /// here is the enclosing class's T, so only types from that assembly, or lists of them,
            /// pass.
            /// </summary>
            public override Type BindToType(string assemblyName, string typeName)
            {
                var type = Type.GetType($"{typeName}, {assemblyName}", true);
                var element = type.IsGenericType && type.GetGenericTypeDefinition() == typeof(List<>) ? type.GetGenericArguments()[0] : type;
                if (element.Assembly != typeof(T).Assembly)
                {
                    throw new SerializationException($"Tipo no permitido '{typeName}'");
                }
                return type;
            }
        }
    }
}
