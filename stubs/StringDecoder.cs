// Stand-in for the string decryptor of the PDF library's obfuscator (namespace StringDecoder),
// which decodes the library's hidden string literals at run time.
// The hidden strings stay hidden: this stand-in decodes nothing and returns the text it is given.
namespace StringDecoder
{
    public static class StringDecryptor
    {
        public static string Decrypt(string text, int key)
        {
            return text;
        }
    }
}
