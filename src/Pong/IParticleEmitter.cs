/*
 * Declares a game-entity contract exposing a SpriteBatch, an offset, four settable particle
 * arrays, shared color and texture, a read-only particle count and an Alive flag.
 */
using System;
using Microsoft.Xna.Framework;
using Microsoft.Xna.Framework.Graphics;

namespace Pong
{
    public interface IParticleEmitter : IGameEntity
    {

        SpriteBatch SpriteBatch { get; }

        Vector2 EnityOffset { get; set; }

        Vector2[] particles { get; set; }
        float[] scaleParticle { get; set; }
        float[] rotationParticle { get; set; }
        bool[] activeParticle { get; set; }

        Color Color { get; set; }
        Texture2D texture { get; set; }
        int ParticleCount { get; }

        bool Alive { get; set; }

        /// <summary>
        /// Takes an asset name rather than a Texture2D, unlike the texture setter.
        /// </summary>
        void SwitchTexture( String textureAsset);
        void Die();
           
    }
}
