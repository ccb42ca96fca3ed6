/*
 * Defines the short codes that identify each kind of tariff action, such as "MSG" or "OPT", as
 * static read-only properties. GetActionType turns a Spanish description into its code.
 */
using System;
using System.ComponentModel;

namespace KitWindowManager.Models
{
    [DisplayName("TipoAccion")]
    public class ArancelActionType
    {
        public static string Message { get { return "MSG"; } }
        public static string Question { get { return "TXT"; } }
        public static string Option { get { return "OPT"; } }
        public static string ComplementaryInfo { get { return "COM"; } }
        public static string Error { get { return "ERR"; } }

        public static string Document
        {
            get { return "DOC"; }
        }
        public static string LoginMessage { get { return "MSCX"; } }

        /// <summary>
        /// Only four descriptions are recognised. The Document, Error and LoginMessage codes have
        /// no description here, and any other text, including null, falls to the default branch and
        /// throws ApplicationException.
        /// </summary>
        public static string GetActionType(string tipo)
        {
            switch (tipo)
            {
                case "Mensaje al declarante":
                    return Message;
                case "Pregunta del arancel":
                    return Question;
                case "Seleccion de una opcion":
                    return Option;
                case "Ingreso de dato complementario":
                    return ComplementaryInfo;
                default:
                    throw new ApplicationException("La opcion '" + tipo + "' no es una accion del arancel valida");
            }
        }
    }
}
