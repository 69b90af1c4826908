// Stand-in for Keyoti RapidSpell: the enums, the licence-key holder and the event arguments 020 names
// (Main.vb, SpellCheckTextBox, FragmentEditor). The values are the ones 020's designer code casts.
using System;

namespace Keyoti.RapidSpell
{
    public enum LanguageType
    {
        English = 0
    }

    public enum SuggestionsMethodType
    {
        HashingSuggestions = 1
    }

    public enum UnderlineStyle
    {
        Squiggle = 3
    }

    /// <summary>Which text the "all" operations (Ignore All, Change All) cover.</summary>
    public enum OperationScope
    {
    }

    /// <summary>Holds the licence key the program gives; the stand-in checks no key.</summary>
    public class ComClientInteropSupport
    {
        public string Key { get; set; }
    }

    public class WordAddedEventArgs : EventArgs
    {
        public WordAddedEventArgs(string word)
        {
            Word = word;
        }

        /// <summary>The word added to the user dictionary.</summary>
        public string Word { get; private set; }
    }

    public delegate void WordAddedEventHandler(object sender, WordAddedEventArgs e);
}

namespace Keyoti.RapidSpell.Options
{
    public class UserOptions
    {
        /// <summary>Where the user's options file is kept.</summary>
        public enum StorageType
        {
            AppDirectory = 0
        }
    }
}
