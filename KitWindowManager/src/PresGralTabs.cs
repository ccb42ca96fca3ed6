namespace KitWindowManager
{
    // Indices de pestañas de @Utility PresGral
    
    internal class PresGralTabs
    {
        /// <summary>
        /// Zero-based tab positions; changing an order in the target screen means updating these
        /// values.
        /// </summary>
        public static int Benefits = 0;
        public static int Certificates = 1;
        public static int Payment = 2;
        public static int Warranty = 3;
    }

}
