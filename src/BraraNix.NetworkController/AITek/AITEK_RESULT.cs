/*
 * Deserializes a JSON result into AITEK_RESULT_DATA, whose words each carry a slot tag and a list
 * of candidates, then sets controlID to the first candidate id that appears both among words
 * tagged "<dialpre>" and among words tagged "<contact>". The data classes map short JSON keys to
 * readable properties, while slot and id have no attribute and bind by their own names.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using System.Linq;

namespace BraraNix.NetworkController.AITek
{
    public class AITEK_RESULT
    {
        public AITEK_RESULT_DATA aitekResult { get; set; }
        public AITEK_RESULT(string content)
        {
            // A JSON object without "ws" leaves Words null, and the Where calls below then throw
            // ArgumentNullException.
            aitekResult = JsonConvert.DeserializeObject<AITEK_RESULT_DATA>(content);
            var cmdFilterList = aitekResult.Words.Where(x => x.slot == "<dialpre>").ToList();
            var nameFilterList = aitekResult.Words.Where(x => x.slot == "<contact>").ToList();
            List<string> cmdIDList = new List<string>();
            List<string> itemIDList = new List<string>();
            foreach (var v in cmdFilterList)
            {
                foreach (var v2 in v.Candidates)
                {
                    cmdIDList.Add(v2.id.ToString());
                }
            }
            foreach (var v in nameFilterList)
            {
                foreach (var v2 in v.Candidates)
                {
                    itemIDList.Add(v2.id.ToString());
                }
            }
            // An empty string means no shared id, which is the result whenever either list is
            // empty.
            controlID = "";
            // The first match follows the order of the "<dialpre>" candidates: with those ids
            // [3,7] and contact ids [5,7,3], id 3 is checked first, found in the contact list, and
            // controlID becomes "3".
            foreach (var v in cmdIDList)
            {
                foreach (var v2 in itemIDList)
                {
                    if (v == v2)
                    {
                        controlID = v;
                        break;
                    }
                }
                // The inner break only leaves the contact loop, so this check stops the outer loop
                // once a match is set.
                if (controlID != "")
                {
                    break;
                }
            }
        }

        public string controlID { get; }
    }

    public class AITEK_RESULT_DATA
    {
        [JsonProperty("sn")]
        public int SequenceNumber { get; set; }
        [JsonProperty("ls")]
        public bool IsLast { get; set; }
        [JsonProperty("bg")]
        public int BeginTime { get; set; }
        [JsonProperty("ed")]
        public int EndTime { get; set; }
        [JsonProperty("ws")]
        public Word[] Words { get; set; }
        [JsonProperty("sc")]
        public int Score { get; set; }
    }

    public class Word
    {
        [JsonProperty("bg")]
        public int BeginTime { get; set; }
        [JsonProperty("cw")]
        public Candidate[] Candidates { get; set; }
        public string slot { get; set; }
    }

    public class Candidate
    {
        [JsonProperty("sc")]
        public int Score { get; set; }
        [JsonProperty("gm")]
        public int GrammarId { get; set; }
        [JsonProperty("w")]
        public string Text { get; set; }
        /// <summary>
        /// Compared as text after ToString, so 7 and "7" from the two slots match.
        /// </summary>
        public int id { get; set; }
    }
}
