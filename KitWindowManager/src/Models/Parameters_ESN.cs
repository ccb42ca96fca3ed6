/*
 * Groups the codes E, S and N as string constants.
 */
namespace KitWindowManager.Models
{
    public static class Parameters_ESN
    {
        public const string E = "E";
        public const string S = "S";
        public const string N = "N";
    }
}
