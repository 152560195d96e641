/*
 * Declares the types the publisher service's client exchanges, each tied by DataContract to a wire
 * name in the tempuri.org namespace. PubUserInfo and ApplicationVersion are the only ones with
 * members; every other contract is empty, so its reply deserializes to a bare object.
 */
namespace AllaNia.Core.PublService
{
    // The data contracts the IVideoCozum service exchanges. Only what the program reads of them is
    // declared; the rest of each reply is ignored by the data contract serializer.

    [System.Runtime.Serialization.DataContract(Name = "PubApplicationType", Namespace = "http://tempuri.org/")]
    public class PubApplicationType
    {
    }

    /// <summary>
    /// The signed-in user; CommonService.User holds the current one.
    /// </summary>
    [System.Runtime.Serialization.DataContract(Name = "PubUserInfo", Namespace = "http://tempuri.org/")]
    public class PubUserInfo
    {
        /// <summary>
        /// A DataMember without a Name uses the field name as its XML element, so renaming a field
        /// changes what is sent and read.
        /// </summary>
        [System.Runtime.Serialization.DataMember]
        public string mail;
        [System.Runtime.Serialization.DataMember]
        public string password;
        [System.Runtime.Serialization.DataMember]
        public string userSessionID;
        [System.Runtime.Serialization.DataMember]
        public string deviceSerial;
        [System.Runtime.Serialization.DataMember]
        public string deviceDescription;
        /// <summary>
        /// Without DataMember, sessionUpdated is never serialized and only holds local state.
        /// </summary>
        public bool sessionUpdated;
    }

    /// <summary>
    /// Name and Namespace together form a contract's XML identity, and the serializer matches
    /// replies against both.
    /// </summary>
    [System.Runtime.Serialization.DataContract(Name = "AdStandart", Namespace = "http://tempuri.org/")]
    public class AdStandart
    {
    }

    [System.Runtime.Serialization.DataContract(Name = "AdStandart1", Namespace = "http://tempuri.org/")]
    public class AdStandart1
    {
    }

    [System.Runtime.Serialization.DataContract(Name = "PublisherLibrary", Namespace = "http://tempuri.org/")]
    public class PublisherLibrary
    {
    }

    [System.Runtime.Serialization.DataContract(Name = "PubLibrarySettings", Namespace = "http://tempuri.org/")]
    public class PubLibrarySettings
    {
    }

    [System.Runtime.Serialization.DataContract(Name = "PublisherLibraryClass", Namespace = "http://tempuri.org/")]
    public class PublisherLibraryClass
    {
    }

    [System.Runtime.Serialization.DataContract(Name = "AppInitClass", Namespace = "http://tempuri.org/")]
    public class AppInitClass
    {
    }

    [System.Runtime.Serialization.DataContract(Name = "VideoTaskListResult", Namespace = "http://tempuri.org/")]
    public class VideoTaskListResult
    {
    }

    [System.Runtime.Serialization.DataContract(Name = "VideoRequestListResult", Namespace = "http://tempuri.org/")]
    public class VideoRequestListResult
    {
    }

    [System.Runtime.Serialization.DataContract(Name = "QuestionImages", Namespace = "http://tempuri.org/")]
    public class QuestionImages
    {
    }

    /// <summary>
    /// LibraryPage compares AppVersion with the text of VersiyonExe.inf to decide on an update.
    /// </summary>
    [System.Runtime.Serialization.DataContract(Name = "ApplicationVersion", Namespace = "http://tempuri.org/")]
    public class ApplicationVersion
    {
        /// <summary>
        /// A property serializes like a field; AppVersion stays null when the reply lacks it.
        /// </summary>
        [System.Runtime.Serialization.DataMember]
        public string AppVersion { get; set; }
    }

    /// <summary>
    /// Contract names must match the service's character for character, so these are kept exactly
    /// as spelled.
    /// </summary>
    [System.Runtime.Serialization.DataContract(Name = "GGetVideoIsListesiResult", Namespace = "http://tempuri.org/")]
    public class GGetVideoIsListesiResult
    {
    }

    [System.Runtime.Serialization.DataContract(Name = "Lecture", Namespace = "http://tempuri.org/")]
    public class Lecture
    {
    }

    [System.Runtime.Serialization.DataContract(Name = "DijitalWebSiteInfo", Namespace = "http://tempuri.org/")]
    public class DijitalWebSiteInfo
    {
    }
}
