using System.Globalization;
using System.Linq;
using Xunit;

namespace MDIFramework.Tests {
    public class ApplicationStringsTests {
        /// <summary>
        /// Reads every public string property through a null target, which works only for static
        /// properties.
        /// </summary>
        static string[] ReadAll() {
            return typeof(ApplicationStrings).GetProperties()
                .Where(p => p.PropertyType == typeof(string))
                .Select(p => (string)p.GetValue(null)).ToArray();
        }

        [Fact]
        public void EveryStringHasNeutralTextInAnyCulture() {
            string[] neutral = ReadAll();
            // Adding or removing a string property means updating this count.
            Assert.Equal(24, neutral.Length);
            Assert.All(neutral, text => Assert.False(string.IsNullOrEmpty(text)));
            try {
                ApplicationStrings.Culture = new CultureInfo("fr-FR");
                // Identical values under fr-FR show that no French text overrides the neutral
                // strings.
                Assert.Equal(neutral, ReadAll());
            } finally {
                // Resetting in finally restores the default culture even when an assertion fails.
                ApplicationStrings.Culture = null;
            }
        }
    }
}
