/*
 * Runs a local TCP server that answers tariff questions. The constructor starts a dedicated thread
 * that accepts one connection at a time. Each request is read as a four-digit byte count followed
 * by an ISO-8859-1 body with fields separated by "¦". The body is parsed into TCPDataReceived and
 * handed to the caller's callback. The returned TCPDataSend is framed the same way and written
 * back, and then the socket is closed.
 */
using KitWindowManager.Models;
using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace KitWindowManager.Services
{
    public class TCPService
    {
        /// <summary>
        /// The server binds to the loopback address, so only processes on the same machine can
        /// connect.
        /// </summary>
        private const string IP = "127.0.0.1";
        private const int Port = 19697;
        private const string Protocol = "0001";
        /// <summary>
        /// ISO-8859-1 encodes this character as a single byte, so it adds one to the byte counts.
        /// </summary>
        private const string SeparatorFields = "¦";
        /// <summary>
        /// Width of the length header. For example, a 12-byte body is announced as "0012".
        /// </summary>
        private const int Size = 4;
        /// <summary>
        /// In seconds. Read converts it to milliseconds for both the socket timeout and its overall
        /// limit.
        /// </summary>
        private const int TimeOut = 60;

        private readonly ILogger logger;
        /// <summary>
        /// Called on the listener thread for each request. It receives null when the body is empty
        /// or has the wrong number of fields, and its result decides the reply.
        /// </summary>
        private readonly Func<TCPDataReceived, TCPDataSend> actionToFindAndAddResponse;
        private readonly string DEFAULT_ENCODING = "ISO-8859-1";

        public TCPService(ILogger logger, Func<TCPDataReceived, TCPDataSend> actionToFindAndAddResponse)
        {
            this.logger = logger;
            this.actionToFindAndAddResponse = actionToFindAndAddResponse;
            StartThreadTCP();
        }

        /// <summary>
        /// The listener starts as soon as the constructor runs, so this service begins accepting
        /// connections the moment it is created.
        /// </summary>
        private void StartThreadTCP()
        {
            try
            {
                Thread thread = new Thread(() => { StartServer(); });
                logger.LogDebug("Iniciando thread para monitorear las preguntas del arancel");
                thread.Start();
            }
            catch (ThreadAbortException exception)
            {
                logger.LogError($"Finalizo monitoreo de las preguntas del arancel. Error: { exception.Message}");
                Console.Out.Write("Finalizo monitoreo de las preguntas del arancel");
            }
        }

        private void StartServer()
        {
            IPAddress addr = IPAddress.Parse(IP);
            var endPoint = new IPEndPoint(addr, Port);

            try
            {
                using (Socket serverSocket = new Socket(addr.AddressFamily, SocketType.Stream, ProtocolType.Tcp))
                {
                    serverSocket.Bind(endPoint);
                    // The backlog is 1, and each connection is fully read, answered and closed
                    // before the next Accept, so requests are handled one by one.
                    serverSocket.Listen(1);
                    logger.LogDebug(string.Format("Comienzo a escuchar con la IP {0} y PORT {1}...", addr, Port));
                    while (true)
                    {
                        try
                        {
                            logger.LogDebug("Comenzare el listener");
                            using (Socket listener = serverSocket.Accept())
                            {
                                logger.LogDebug("Recibi mensaje!");
                                var answer = ReadSocketMessage(listener);
                                logger.LogDebug("Busco la respuesta!.");
                                var msgToSend = this.actionToFindAndAddResponse(answer);
                                logger.LogDebug("Escribo mensaje!");
                                WriteSocketMessage(listener, msgToSend);
                                logger.LogDebug("Termino Escribir mensaje!");
                            }
                        }
                        catch (Exception exc)
                        {
                            // If reading, parsing, the callback or the write fails, no reply is
                            // sent for that connection. The socket is disposed, the thread waits
                            // 500 ms, and then it accepts the next connection.
                            logger.LogDebug("Se produjo un error al tratar el mensaje recibido. Error: " + exc.Message);
                            Thread.Sleep(500);
                        }
                    }
                }
            }
            catch (Exception exc)
            {
                // Reached when the bind or listen fails. The thread then ends, and nothing
                // retries.
                logger.LogError("Se produjo un error al abrir el port. Error: " + exc.Message);
                Console.WriteLine(exc.ToString());
            }
        }

        /// <summary>
        /// The first four bytes must decode to an integer. For example, "0025" makes the next Read
        /// collect exactly 25 body bytes. A non-numeric header throws IOException.
        /// </summary>
        private TCPDataReceived ReadSocketMessage(Socket socket)
        {
            byte[] size = Read(socket, Size);
            Encoding enco = Encoding.GetEncoding(DEFAULT_ENCODING);
            String bodySize = enco.GetString(size);
            int realSize;
            if (!Int32.TryParse(bodySize, out realSize))
            {
                throw new IOException("Can't read '" + bodySize + "' bytes. Not a valid number.");
            }
            byte[] buf = Read(socket, realSize);
            String body = enco.GetString(buf, 0, realSize);
            return CastToTCPDataReceived(body);
        }

        /// <summary>
        /// Loops because one Receive may return fewer bytes than asked for. Each call asks only for
        /// the part still missing and writes it after the bytes already stored.
        /// </summary>
        private byte[] Read(Socket socket, int len)
        {
            // Create new buffer
            byte[] buf = new byte[len];
            int received;
            int totalCoutRead = 0;
            Stopwatch stopWatch = new Stopwatch();
            stopWatch.Restart();
            int timeOut = TimeOut * 1000;
            socket.ReceiveTimeout = timeOut;
            while (totalCoutRead < len)
            {
                received = socket.Receive(buf, totalCoutRead, len - totalCoutRead, SocketFlags.None);
                // Zero bytes means the peer closed the connection. The loop stops, and the length
                // check below turns the short buffer into an IOException.
                if (received <= 0)
                {
                    break;
                }
                totalCoutRead += received;
                // Each Receive waits at most the time-out; the overall limit is also checked
                // after data arrives.
                if (stopWatch.ElapsedMilliseconds >= timeOut) { throw new IOException(string.Format("The time-out ({0} seconds) of waiting for a message has been exceeded", TimeOut)); }
            }
            if (totalCoutRead < len)
            {
                throw new IOException(string.Format("Reached end of stream before read {0} bytes", len));
            }
            return buf;
        }

        /// <summary>
        /// Expects 4 to 6 fields: protocol, action code, item, then text. Options take the question
        /// from the fifth field (the fourth when an empty caption was dropped); messages and questions
        /// take the caption from the fifth field, or none when there are four.
        /// Empty fields are dropped, so an empty value shifts every field after it.
        /// </summary>
        private TCPDataReceived CastToTCPDataReceived(string data)
        {
            // An empty body, such as one whose header is "0000", yields null, which is passed on
            // to the callback.
            if (string.IsNullOrEmpty(data)) { return null; }
            // Because empty entries are removed, "a¦¦b" splits into two fields, not three.
            string[] parts = data.Split(new string[] { SeparatorFields }, StringSplitOptions.RemoveEmptyEntries);
            if (parts.Length != 4 && parts.Length != 5 && parts.Length != 6) { return null; }
            // An unknown action code throws here, so the request gets no reply.
            string tipo = GetAraAction(parts[1]);
            // For example, "1¦0¦X¦Hola" gives protocol "00000001", type Message, item "X",
            // question "Hola" and an empty caption.
            var returnInfo = new TCPDataReceived()
            {
                ProtocolReceived = parts[0].PadLeft(8, '0'),
                AraAction = tipo,
                ItemNumber = parts[2],
                Question = tipo == ArancelActionType.Option ? parts[parts.Length > 4 ? 4 : 3] : parts[3],
                Caption = (tipo == ArancelActionType.Option || tipo == ArancelActionType.Document) ? "" : (parts.Length > 4 ? parts[4] : "")
            };
            return returnInfo;
        }

        /// <summary>
        /// Maps the numeric codes to types: 0 is Message, 1 is Question, 2 is Document and 3 is
        /// Option. Any other number, or text that isn't a number, throws ApplicationException.
        /// </summary>
        private string GetAraAction(string tipo)
        {
            int optionNumber;
            if (!int.TryParse(tipo, out optionNumber))
            {
                throw new ApplicationException("La opcion '" + tipo + "' no es una accion del arancel valida");
            }
            switch (optionNumber)
            {
                case 0:
                    return ArancelActionType.Message;
                case 3:
                    return ArancelActionType.Option;
                case 1:
                    return ArancelActionType.Question;
                case 2:
                    return ArancelActionType.Document;
                default:
                    throw new ApplicationException("La opcion '" + tipo + "' no es una accion del arancel valida");
            }
        }

        private void WriteSocketMessage(Socket socket, TCPDataSend data)
        {
            byte[] msgWithHeader = FormatToSend(data);
            socket.Send(msgWithHeader);
            // Shutting down after the single write means each connection carries exactly one
            // request and one reply.
            socket.Shutdown(SocketShutdown.Both);
            socket.Close();
        }

        /// <summary>
        /// The header counts encoded bytes, not characters. For example, "0001¦0¦" is 7 bytes, so
        /// the full frame is "00070001¦0¦".
        /// </summary>
        private byte[] FormatToSend(TCPDataSend data)
        {
            var msgToSend = GenerateMessage(data);
            string msgWithHeader = Str2Bytes(msgToSend).Length.ToString().PadLeft(Size, '0') + msgToSend;
            return Str2Bytes(msgWithHeader);
        }

        /// <summary>
        /// Reply layouts after the protocol field: Message sends the acknowledged flag; Question
        /// and Document send the answer and then the flag; Option sends only the answer. Each field
        /// ends with "¦".
        /// </summary>
        private string GenerateMessage(TCPDataSend data)
        {
            var msg = Protocol + SeparatorFields;
            if (data == null)
            {
                // A null reply still produces a well-formed frame, "0001¦0¦", which reports the
                // request as not acknowledged.
                msg += string.Format("{0}{1}", GetAnsweredValue(false), SeparatorFields);
                return msg;
            }
            if (data.AraAction == ArancelActionType.Message)
            {
                msg += string.Format("{0}{1}", GetAnsweredValue(data.Acknowledged), SeparatorFields);
                return msg;
            }
            if (data.AraAction == ArancelActionType.Question)
            {
                msg += string.Format("{0}{1}{2}{3}", data.Answer, SeparatorFields, GetAnsweredValue(data.Acknowledged), SeparatorFields);
                return msg;
            }
            if (data.AraAction == ArancelActionType.Option)
            {
                msg += string.Format("{0}{1}", data.Answer, SeparatorFields);
                return msg;
            }
            if (data.AraAction == ArancelActionType.Document)
            {
                msg += string.Format("{0}{1}{2}{3}", data.Answer, SeparatorFields, GetAnsweredValue(data.Acknowledged), SeparatorFields);
                return msg;
            }
            // Other codes, such as Error, get only the protocol field.
            return msg;

        }

        private int GetAnsweredValue(bool answered)
        {
            if (!answered) { return 0; }
            return 1;
        }

        /// <summary>
        /// Logs each outgoing text and encodes it as ISO-8859-1. It returns null when the text is
        /// null or encoding fails.
        /// </summary>
        private byte[] Str2Bytes(string text)
        {
            try
            {
                if (text == null) { return null; }
                logger.LogDebug("Mensaje a enviar " + text);
                Encoding enco = Encoding.GetEncoding(DEFAULT_ENCODING);
                return enco.GetBytes(text);

            }
            catch (Exception)
            {
                return null;
            }

        }
    }
}
