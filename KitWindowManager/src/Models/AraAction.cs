/*
 * Holds one tariff interaction step (an ID, a type code from ArancelActionType, the text shown and
 * the user's Response) and reads Response back as a boolean, integer or string through its
 * ToString form.
 */
using System;

namespace KitWindowManager.Models
{
    [Serializable]
    public class AraAction
    {
        public string ID { get; set; }
        public string ArancelActionType { get; set; } // Message, Question, Option
        public string Message { get; set; }
        public object Response { get; set; }
        public DateTime CreationTime { get; set; }

        /// <summary>
        /// A null Response gives false. Any other text must parse as true or false, ignoring case,
        /// or bool.Parse throws a FormatException.
        /// </summary>
        public bool GetBoolean()
        {
            if (Response != null) { return bool.Parse(Response?.ToString()); }
            return false;
        }

        public int GetInt()
        {
            // -1 marks a missing answer. Non-numeric text makes int.Parse throw.
            if (Response == null) { return -1; }
            return int.Parse(Response?.ToString());
        }

        public string GetString()
        {
            return Response?.ToString();
        }
        public override string ToString()
        {
            return $"codigo: '{ID}', respuesta: '{Response}'";
        }
    }
}
