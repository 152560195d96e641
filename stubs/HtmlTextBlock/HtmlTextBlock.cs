// Stands in for the HtmlTextBlock control (namespace and assembly HtmlTextBlock): a TextBlock whose
// Html property takes text with the simple tags subtitles carry (<b>, <i>, <u>); other tags are dropped.
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;

namespace HtmlTextBlock
{
    public class HtmlTextBlock : TextBlock
    {
        public static readonly DependencyProperty HtmlProperty = DependencyProperty.Register("Html", typeof(string),
            typeof(HtmlTextBlock), new PropertyMetadata(null, OnHtmlChanged));

        public string Html
        {
            get { return (string)GetValue(HtmlProperty); }
            set { SetValue(HtmlProperty, value); }
        }

        private static void OnHtmlChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var block = (HtmlTextBlock)d;
            block.Inlines.Clear();
            var html = (string)e.NewValue;
            if (string.IsNullOrEmpty(html))
                return;

            bool bold = false, italic = false, underline = false;
            foreach (var part in Regex.Split(html, "(<[^>]*>)"))
            {
                if (part.StartsWith("<"))
                {
                    var tag = part.Trim('<', '>', ' ').ToLowerInvariant();
                    var open = !tag.StartsWith("/");
                    switch (tag.TrimStart('/'))
                    {
                        case "b": bold = open; break;
                        case "i": italic = open; break;
                        case "u": underline = open; break;
                        case "br": case "br/": block.Inlines.Add(new LineBreak()); break;
                    }
                    continue;
                }
                if (part.Length == 0)
                    continue;

                var run = new Run(WebUtility(part));
                if (bold) run.FontWeight = FontWeights.Bold;
                if (italic) run.FontStyle = FontStyles.Italic;
                if (underline) run.TextDecorations = System.Windows.TextDecorations.Underline;
                block.Inlines.Add(run);
            }
        }

        private static string WebUtility(string text)
        {
            return System.Net.WebUtility.HtmlDecode(text);
        }
    }
}
