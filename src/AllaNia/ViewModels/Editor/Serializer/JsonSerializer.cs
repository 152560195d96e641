using System.IO;
using Newtonsoft.Json;

namespace AllaNia.ViewModels.Editor.Serializer
{
    /// <summary>
    /// Saves the drawings of a page as JSON, with the shape types, so they read back as they were.
    /// </summary>
    public static class JsonSerializer
    {
        private static readonly JsonSerializerSettings _settings = new JsonSerializerSettings
        {
            TypeNameHandling = TypeNameHandling.Auto
        };

        public static void ToJsonFile<T>(string path, T value)
        {
            Directory.CreateDirectory(Path.GetDirectoryName(path));
            File.WriteAllText(path, JsonConvert.SerializeObject(value, typeof(T), _settings));
        }

        public static T FromJsonFile<T>(string path)
        {
            return JsonConvert.DeserializeObject<T>(File.ReadAllText(path), _settings);
        }
    }
}
