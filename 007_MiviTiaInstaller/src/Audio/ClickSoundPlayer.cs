using System.Media;

namespace Installer.Audio
{
    /// <summary>
    /// The keyboard's key click, played from the click_sound resource; a failure to play is silent.
    /// </summary>
    public static class ClickSoundPlayer
    {
        private static SoundPlayer _default;

        public static void PlayClickSound()
        {
            try
            {
                if (_default == null)
                {
                    _default = new SoundPlayer(MiviTia_Installer.Properties.Resources.click_sound);
                    _default.Load();
                }
                _default.Play();
            }
            catch
            {
            }
        }
    }
}
