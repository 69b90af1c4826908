// Stand-in for Keyoti RapidSpell: the checking both components share. A word is correct when the main
// word list or the user dictionary holds it (case aside). The main word list is the DictFilePath the
// component is given, else the file the environment variable RAPIDSPELL_DICTIONARY or the app setting
// "RapidSpell.Dictionary" names, else /usr/share/dict/words; a plain text file, one word a line. With
// no word list every word is taken as correct. The user dictionary is the UserDictionaryFile given
// (words added are appended to it), else one kept in memory for the process.
// Suggestions are the listed words one edit away (a letter dropped, added, changed or two swapped).
using System;
using System.Collections.Generic;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace Keyoti.RapidSpell
{
    internal class WordSpan
    {
        internal int Start;
        internal string Text;
    }

    /// <summary>The checking options a component hands on to the engine.</summary>
    internal class CheckOptions
    {
        internal bool IgnoreWordsWithDigits;
        internal bool IgnoreURLsAndEmailAddresses;
        internal bool IgnoreCapitalizedWords;
    }

    internal class SpellEngine
    {
        internal const string DictionaryVariable = "RAPIDSPELL_DICTIONARY";
        internal const string DictionarySetting = "RapidSpell.Dictionary";
        private const string SystemWordList = "/usr/share/dict/words";
        private const int MaxSuggestions = 10;

        private static readonly Dictionary<string, HashSet<string>> WordLists = new Dictionary<string, HashSet<string>>(StringComparer.Ordinal);
        private static readonly HashSet<string> MemoryUserWords = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        private static readonly Regex WordPattern = new Regex(@"[\p{L}\p{M}\p{N}'’@._:/\\-]+", RegexOptions.Compiled);
        private static readonly HashSet<string> Ignored = new HashSet<string>(StringComparer.OrdinalIgnoreCase);

        private readonly HashSet<string> mWords;
        private readonly string mUserFile;

        private SpellEngine(HashSet<string> words, string userFile)
        {
            mWords = words;
            mUserFile = userFile;
        }

        internal static SpellEngine For(string dictFilePath, string userDictionaryFile)
        {
            string path = dictFilePath;
            if (string.IsNullOrWhiteSpace(path)) path = Environment.GetEnvironmentVariable(DictionaryVariable);
            if (string.IsNullOrWhiteSpace(path)) path = ConfigurationManager.AppSettings[DictionarySetting];
            if (string.IsNullOrWhiteSpace(path) && File.Exists(SystemWordList)) path = SystemWordList;
            return new SpellEngine(string.IsNullOrWhiteSpace(path) ? null : Load(path), string.IsNullOrWhiteSpace(userDictionaryFile) ? null : userDictionaryFile);
        }

        private static HashSet<string> Load(string path)
        {
            lock (WordLists)
            {
                HashSet<string> words;
                if (!WordLists.TryGetValue(path, out words))
                {
                    words = new HashSet<string>(File.ReadLines(path).Select(l => l.Trim()).Where(l => l.Length > 0), StringComparer.OrdinalIgnoreCase);
                    WordLists.Add(path, words);
                }
                return words;
            }
        }

        private HashSet<string> UserWords()
        {
            if (mUserFile == null) return MemoryUserWords;
            var words = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            if (File.Exists(mUserFile))
                foreach (string line in File.ReadLines(mUserFile)) if (line.Trim().Length > 0) words.Add(line.Trim());
            return words;
        }

        /// <summary>The words of the text (URLs and e-mail addresses whole), without the punctuation at their edges.</summary>
        internal static IEnumerable<WordSpan> Words(string text)
        {
            foreach (Match match in WordPattern.Matches(text ?? ""))
            {
                string value = match.Value;
                int start = match.Index;
                int trimStart = 0;
                while (trimStart < value.Length && !char.IsLetterOrDigit(value[trimStart])) trimStart++;
                int trimEnd = value.Length;
                while (trimEnd > trimStart && !char.IsLetterOrDigit(value[trimEnd - 1])) trimEnd--;
                if (trimEnd <= trimStart) continue;
                yield return new WordSpan { Start = start + trimStart, Text = value.Substring(trimStart, trimEnd - trimStart) };
            }
        }

        /// <summary>The word of the text at the character index, or Nothing.</summary>
        internal static WordSpan WordAt(string text, int index)
        {
            return Words(text).FirstOrDefault(w => index >= w.Start && index <= w.Start + w.Text.Length);
        }

        internal bool IsCorrect(string word, CheckOptions options)
        {
            if (mWords == null || string.IsNullOrEmpty(word)) return true;
            if (Ignored.Contains(word)) return true;
            bool address = word.Contains("@") || word.Contains(":") || word.Contains("/") || word.Contains("\\") || word.StartsWith("www.", StringComparison.OrdinalIgnoreCase);
            if (address && options.IgnoreURLsAndEmailAddresses) return true;
            if (word.Any(char.IsDigit) && (options.IgnoreWordsWithDigits || word.All(c => char.IsDigit(c) || char.IsPunctuation(c))))
                return true;
            if (options.IgnoreCapitalizedWords && word.Length > 1 && word.Where(char.IsLetter).All(char.IsUpper))
                return true;
            if (Known(word)) return true;
            // Hyphenated and dotted words are correct when each part is.
            string[] parts = word.Split(new[] { '-', '.', '_' }, StringSplitOptions.RemoveEmptyEntries);
            if (parts.Length > 1) return parts.All(Known);
            // Possessives ("clerk's") count as their stem.
            if (word.EndsWith("'s", StringComparison.OrdinalIgnoreCase) || word.EndsWith("’s", StringComparison.OrdinalIgnoreCase))
                return Known(word.Substring(0, word.Length - 2));
            return false;
        }

        private bool Known(string word)
        {
            return mWords.Contains(word) || UserWords().Contains(word);
        }

        internal List<string> Suggest(string word)
        {
            var found = new List<string>();
            if (mWords == null || string.IsNullOrEmpty(word)) return found;
            string lower = word.ToLowerInvariant();
            const string letters = "abcdefghijklmnopqrstuvwxyz'";
            var candidates = new List<string>();
            for (int i = 0; i <= lower.Length; i++)
            {
                if (i < lower.Length) candidates.Add(lower.Remove(i, 1));
                if (i < lower.Length - 1) candidates.Add(lower.Substring(0, i) + lower[i + 1] + lower[i] + lower.Substring(i + 2));
                foreach (char c in letters)
                {
                    if (i < lower.Length) candidates.Add(lower.Substring(0, i) + c + lower.Substring(i + 1));
                    candidates.Add(lower.Insert(i, c.ToString()));
                }
            }
            foreach (string candidate in candidates)
            {
                if (candidate.Length == 0 || candidate == lower || !Known(candidate)) continue;
                string shaped = char.IsUpper(word[0]) ? char.ToUpperInvariant(candidate[0]) + candidate.Substring(1) : candidate;
                if (!found.Contains(shaped)) found.Add(shaped);
                if (found.Count == MaxSuggestions) break;
            }
            return found;
        }

        internal void AddUserWord(string word)
        {
            if (mUserFile == null)
            {
                MemoryUserWords.Add(word);
                return;
            }
            File.AppendAllText(mUserFile, word + Environment.NewLine);
        }

        /// <summary>Ignore All: the word counts as correct for the rest of the session.</summary>
        internal static void IgnoreAll(string word)
        {
            Ignored.Add(word);
        }
    }
}
