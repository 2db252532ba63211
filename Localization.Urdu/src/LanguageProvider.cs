/*
 * Serves Urdu strings and language details through ILanguage, both read from this assembly's
 * embedded resources.
 */
using AddIns.Interfaces;

namespace Localization.Urdu
{
    public class LanguageProvider : ILanguage
    {
        private ILanguage objHost;

        /// <summary>
        /// Explicit implementation, so it is reachable only through an ILanguage reference; the
        /// name is used unchanged as the resource key.
        /// </summary>
        string ILanguage.GetResource(string _name)
        {
            return My.Resources.Resources.ResourceManager.GetString(_name);
        }
        public ILanguage.lanInfo GetLanguageInfo()
        {
            return new ILanguage.lanInfo
            {
                img = My.Resources.Resources.image,
                Language = "Urdu",
                Code = "pk-PK",
                nLanguage = "اردو (Urdu)",
                Author = "Google Translate"
            };
        }
    }
}
