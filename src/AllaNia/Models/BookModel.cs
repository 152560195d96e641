/*
 * Loads one book's data into memory and keeps it in public lists and fields. LoadBook takes the
 * raw bytes of five JSON documents. It requires the main page list, then fills units, questions,
 * activities and book info in that order, sets the thread's UI culture from BookInfo, and finally
 * reads slides.xml from the base book directory. Each sub-loader catches its own exceptions, so a
 * bad optional document leaves its member at the previous value.
 */
using AllaNia.Enums;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Xml;
using Newtonsoft.Json;
using AllaNia.Services.CommonService;
using System.Globalization;
using System;
using System.Threading;

namespace AllaNia.Models
{
    public class BookModel
    {
        /// <summary>
        /// The book's root directory. It must end with a path separator because file paths are
        /// appended to it directly; an empty value makes MainJsonFile empty too.
        /// </summary>
        public string AppPath { get; }
        public BookInfo BookInfo { get; private set; }

        public string MainJsonFile
        {
            // With AppPath "x\" this gives "x\Book\Data\Main.json".
            get { return (AppPath != "") ? $@"{AppPath}Book\Data\Main.json" : ""; }
        }

        public int PageIndexNow = 1;
        public List<Slide> Slides = new List<Slide>();
        public List<BookActivity> BookItems = new List<BookActivity>();
        public EnglishBookModel Content = new EnglishBookModel();
        public List<Question> BookQuestions = new List<Question>();
        public List<ActivityModel> BookActivities = new List<ActivityModel>();
        public byte SectionNow;
        public int PageHeight;
        public int PageWidth;
        public int ThumbHeight;
        public int ThumbWidth;

        public BookModel(string bookDirectory)
        {
            AppPath = bookDirectory;
        }

        /// <summary>
        /// Matches after lowercasing, so "Video" and "VIDEO" both give Icon.Video. "slide" and
        /// "slider" both map to Icon.ImageArray, "image" and "resim" both map to Icon.Image, and
        /// any other text gives Icon.Null; a null string throws on ToLower.
        /// </summary>
        private static Icon ParseIcon(string iconTypeString)
        {
            var value = iconTypeString.ToLower();
            switch (value)
            {
                case "index":
                    return Icon.Index;

                case "video":
                    return Icon.Video;

                case "etkinlik":
                    return Icon.Activity;

                case "test":
                    return Icon.Test;

                case "poster":
                    return Icon.Poster;

                case "animasyon":
                    return Icon.Animation;

                case "slide":
                    return Icon.ImageArray;

                case "comparator":
                    return Icon.Comparator;

                case "yarisma":
                    return Icon.Competition;

                case "slider":
                    return Icon.ImageArray;

                case "ses":
                    return Icon.Sound;

                case "anlatim":
                    return Icon.Expression;

                case "cevap":
                    return Icon.Answer;

                case "deney":
                    return Icon.Experiment;

                case "harita":
                    return Icon.Map;

                case "html":
                    return Icon.Link;

                case "oyun":
                    return Icon.Game;

                case "image":
                    return Icon.Image;

                case "resim":
                    return Icon.Image;

                default:
                    return Icon.Null;
            }
        }

        /// <summary>
        /// Returns true only when no exception escapes any step. The caught exception is discarded,
        /// so a false result carries no reason.
        /// </summary>
        public bool LoadBook(byte[] mainJsonByte, byte[] unitJson, byte[] definitionJson, byte[] activityJson, byte[] infoJson)
        {
            try
            {
                // The main page list is the only required document; without it the thrown
                // exception goes straight to the catch and nothing else is loaded.
                if(mainJsonByte == null)
                    throw new System.Exception($"Main.json dosyasına ulaşılamıyor!");
                var json = Encoding.UTF8.GetString(mainJsonByte);
                // JSON text of null makes BookItems null rather than empty.
                BookItems = JsonConvert.DeserializeObject<List<BookActivity>>(json);

                LoadUnits(unitJson);
                LoadQuestions(definitionJson);
                LoadActivities(activityJson);
                LoadBookInformation(infoJson);
                // This must come after LoadBookInformation because it reads BookInfo. If info
                // loading failed before BookInfo was ever assigned, BookInfo is null here, this
                // line throws, and LoadBook returns false.
                Thread.CurrentThread.CurrentUICulture = (!string.IsNullOrEmpty(BookInfo.Culture)) ? new CultureInfo(BookInfo.Culture) : new CultureInfo("tr-TR");
                LoadSlides();
                return true;
            }
            catch (System.Exception ex)
            {
                return false;
            }
        }
        /// <summary>
        /// Each list/item element gives a Slide with its id attribute. Each slide element under
        /// that item's slides children gives a SingleSlide when it contains an image element.
        /// Slides is only appended to, so a second call adds the same slides again.
        /// </summary>
        void LoadSlides()
        {
            try
            {
                var slidePath = Services.CommonService.Paths.BaseBookDirectory + "Book\\Data\\slides.xml";
                if(!File.Exists(slidePath))
                    return;
                var xDoc = new XmlDocument();
                xDoc.Load(slidePath);

                var items = xDoc.SelectNodes("list/item");
                // An empty or missing node list leaves Slides untouched.
                if (items != null && items.Count == 0)
                    return;
                if(items == null)
                    return;
                foreach (XmlElement item in items)
                {
                    // An item without an id attribute throws here, and the catch ends the whole
                    // loop while keeping the slides already added.
                    var id = item.Attributes["id"].Value;

                    var slide = new Slide
                    {
                        Id = id
                    };
                    var slides = item.SelectNodes("slides");
                    if (slides != null)
                    {
                        foreach (var s in slides)
                        {
                            var slideList = ((XmlNode) s).SelectNodes("slide");
                            if (slideList != null)
                                foreach (XmlElement ss in slideList)
                                {
                                    var singleSlide = new SingleSlide();
                                    var imgs = ss.GetElementsByTagName("image");
                                    // GetElementsByTagName searches all descendants, and only the
                                    // first image, sound and message are used. A missing sound or
                                    // message becomes an empty string.
                                    if (imgs.Count != 0)
                                    {
                                        singleSlide.Image = imgs[0].InnerText;
                                        var sounds = ss.GetElementsByTagName("sound");
                                        singleSlide.Sound = (sounds.Count != 0) ? sounds[0].InnerText : "";
                                        var messages = ss.GetElementsByTagName("message");
                                        singleSlide.Message = (messages.Count != 0) ? messages[0].InnerText : "";
                                        slide.Pages.Add(singleSlide);
                                    }
                                }
                        }
                        Slides.Add(slide);
                    }
                }
                
            }
            catch (System.Exception ex)
            {
                
            }
        }

        /// <summary>
        /// Null input keeps the initial empty list, and malformed JSON is swallowed, leaving
        /// BookQuestions as it was. LoadActivities and LoadUnits follow the same rule for their own
        /// members.
        /// </summary>
        void LoadQuestions(byte[] definitionJson)
        {
            try
            {
                if (definitionJson == null)
                    return;
                var definition = Encoding.UTF8.GetString(definitionJson);
                BookQuestions = JsonConvert.DeserializeObject<List<Question>>(definition);
            }
            catch (System.Exception ex)
            {
            }
        }

        void LoadActivities(byte[] activityJson)
        {
            try
            {
                if (activityJson == null)
                    return;
                var definition = Encoding.UTF8.GetString(activityJson);
                BookActivities = JsonConvert.DeserializeObject<List<ActivityModel>>(definition);
            }
            catch (System.Exception ex)
            {
            }
        }

        void LoadUnits(byte[] unitJson)
        {
            try
            {
                if (unitJson == null)
                    return;
                var unitData = Encoding.UTF8.GetString(unitJson);
                Content = JsonConvert.DeserializeObject<EnglishBookModel>(unitData);
            }
            catch (System.Exception ex)
            {
            }
        }
        

        void LoadBookInformation(byte[] infoJson)
        {
            try
            {
                if(infoJson == null)
                    throw new System.Exception($"Info.json dosyası bulunamıyor!");
                // These defaults remain only if DeserializeObject throws; on success the
                // deserialized object replaces them. On null input the throw above leaves BookInfo
                // unchanged.
                BookInfo = new BookInfo { 
                    Presentation = false,
                    Exam = false,
                    Solution = false,
                    QrCodeUrl =  "qrcode.example"
                };
                var json = Encoding.UTF8.GetString(infoJson);
                BookInfo = JsonConvert.DeserializeObject<BookInfo>(json);
            }
            catch (System.Exception ex)
            {

            }
        }

        /// <summary>
        /// Returns the attribute as an integer in Result.Value. A non-integer such as "12a" sets
        /// HasError with a message that names the attribute and the value. A missing attribute
        /// fails with the runtime's null-reference message. Both failures give Value 0.
        /// </summary>
        Result ParseNodeAttr(XmlElement xElement, string attribute)
        {
            var result = new Result();
            try
            {
                var attrString = xElement.Attributes[attribute].Value;
                int attrValue;
                if(!int.TryParse(attrString, out attrValue))
                    throw new System.Exception($"Geçersiz {attribute} değeri: {attrString}");
                result.Value = attrValue;
                return result;
            }
            catch (System.Exception ex)
            {
                result.ErrorDescription = ex.Message;
                result.HasError = true;
                result.Value = 0;
                return result;
            }
        }

        /// <summary>
        /// Empty text gives Undefined. Enum.TryParse is case-sensitive here and also accepts
        /// numeric text, so "3" yields the value 3 even when no member has that number; any other
        /// text that does not parse gives Undefined.
        /// </summary>
        public GeneralTypes GetTur(string turString)
        {
            if(turString == "")
                return GeneralTypes.Undefined;
            if (System.Enum.TryParse(turString, out GeneralTypes result))
                return result;
            return GeneralTypes.Undefined;
        }
    }
}
