// Stand-in for the JsonExSerializer library, which no registry serves: the one class that
// AltetoGVL calls, handing the work on to Newtonsoft.Json.
using System;
using Newtonsoft.Json;

namespace JsonExSerializer
{
    public class Serializer
    {
        private readonly Type _type;

        public Serializer(Type type)
        {
            _type = type;
        }

        public object Deserialize(string input)
        {
            return JsonConvert.DeserializeObject(input, _type);
        }
    }
}
