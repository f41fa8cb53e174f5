using System.Media;

namespace GALNOTIA
{
    internal static class ClassSound
    {
        private static System.Media.SoundPlayer _default;

        public static void Initialize()
        {
            try
            {
                _default = new System.Media.SoundPlayer(Properties.Resources.click_sound);
                _default.LoadAsync();
            }
            catch
            { 
            }
        }

        public static void PlayDefault()
        {
            try
            {
                _default.Play();
            }
            catch
            {
            }
        }
    }
}
