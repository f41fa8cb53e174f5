namespace MiviTia_Installer
{
    /// <summary>
    /// The installer's strings are hidden from a reader behind their keys, and their text is not
    /// part of this checkout. Each key stands for itself, so no path or program name taken from
    /// here reaches a real one (README).
    /// </summary>
    internal static class ResourceKeys
    {
        public static string GetString(int key)
        {
            return key.ToString();
        }
    }
}
