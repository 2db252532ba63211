/*
 * Supplies Indonesian text to a host through the ILanguage interface, looking up resource strings
 * by name and returning language details with an image.
 */
using AddIns.Interfaces;

namespace Localization.Indonesian
{
    public class IndonesianLanguage : ILanguage
    {
        private AddIns.Interfaces.ILanguage objHost;

        /// <summary>
        /// Explicit implementation, so it is reachable only through an ILanguage reference.
        /// ResourceManager.GetString returns null for a name it does not find.
        /// </summary>
        string ILanguage.GetResource(string _name)
        {
            return evvoBex.Indonesian.My.Resources.Resources.ResourceManager.GetString(_name);
        }

        public AddIns.Interfaces.ILanguage.lanInfo GetLanguageInfo()
        {
            // A new lanInfo is built on every call.
            return new AddIns.Interfaces.ILanguage.lanInfo()
            {
                img = evvoBex.Indonesian.My.Resources.Resources.image,
                Language = "Indonese",
                Code = "in-In",
                nLanguage = "Indonesia",
                Author = "Jan Contoh",
            };
        }
    }
}
